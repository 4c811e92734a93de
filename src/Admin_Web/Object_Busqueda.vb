' Object_Busqueda is a serializable holder that pairs a string array, rotulos, with a DataTable,
' datos, and busquedaGenericaCompletedEventArgs.Result casts its payload to this type.
' XmlSerializer reads and writes the public properties rather than the private fields, so renaming
' a property changes the XML element name.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Admin_Web
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1064.2"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.alarmservice.example/")>  _
    Public Class Object_Busqueda
        
        ''' <summary>
        ''' Nothing in the class ties the length of rotulos to the column count of datos, and either
        ''' one may be Nothing.
        ''' </summary>
        Private rotulosField() As String
        
        Private datosField As System.Data.DataTable
        
        Public Property rotulos() As String()
            Get
                Return Me.rotulosField
            End Get
            Set
                Me.rotulosField = value
            End Set
        End Property
        
        Public Property datos() As System.Data.DataTable
            Get
                Return Me.datosField
            End Get
            Set
                Me.datosField = value
            End Set
        End Property
    End Class
    
End Namespace
