' Lists endpoint choices; None, value 0, is an unset field's default.
Namespace Isin.Engine
Public Enum IsinEndpoint
    None
    PublicTest
    CertTest
    Produkce
    TestDgAri
    ProdukceDgAri
End Enum
End Namespace
