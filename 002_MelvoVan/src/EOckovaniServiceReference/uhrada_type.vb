' Declares a two-member enum serialized into the service namespace under the names PACIENT and
' ZAKLADNI.
Namespace EOckovaniServiceReference
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
 System.SerializableAttribute(),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sukl.cz/erp/cuzo")>
Public Enum uhrada_type
    PACIENT
    ZAKLADNI
End Enum

End Namespace
