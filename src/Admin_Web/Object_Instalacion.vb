' Object_Instalacion declares no members, so it serializes as an element with no child content and
' carries nothing but its type.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Admin_Web
    
    ''' <summary>
    ''' Adding a public read/write property here adds a matching XML element under this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1064.2"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.alarmservice.example/")>  _
    Public Class Object_Instalacion
    End Class
    
End Namespace
