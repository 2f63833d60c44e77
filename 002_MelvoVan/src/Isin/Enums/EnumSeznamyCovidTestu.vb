Namespace Isin.Enums
''' <summary>
''' List of the COVID test overview, kept in GSet.SeznamCovidTesty (1..4, as the radio buttons).
''' </summary>
Public Enum EnumSeznamyCovidTestu
    SeznamZadanek = 1
    SeznamLabVysledku = 2
    SeznamKarantena = 3
    SeznamIzolace = 4
End Enum
End Namespace
