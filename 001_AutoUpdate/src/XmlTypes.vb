' Enumerations used by XML serialization; members without an XmlEnum attribute are written as
' their own member names, such as DOCTOR or FULL.
Imports System.CodeDom.Compiler
Imports System.Xml.Serialization

<Serializable>
<GeneratedCode("xsd", "4.6.1055.0")>
Public Enum nulajedna_Type As Integer
    ''' <summary>
    ''' XmlEnum makes Item0 and Item1 serialize as the text "0" and "1".
    ''' </summary>
    <XmlEnum("0")>
    Item0 = 0
    <XmlEnum("1")>
    Item1 = 1
End Enum

<Serializable>
<GeneratedCode("xsd", "4.6.1055.0")>
Public Enum odbornost_Type As Integer
    DOCTOR = 0
    INTER = 1
    STOMAT = 2
    GYNEKOL = 3
    PEDIA = 4
    KARDIO = 5
    JINE = 6
End Enum

<Serializable>
<GeneratedCode("xsd", "4.6.1055.0")>
Public Enum typver_Type As Integer
    FULL = 0
    ORTP = 1
    OPTP = 2
    FONI = 3
    TAKE = 4
    JINE = 5
End Enum
