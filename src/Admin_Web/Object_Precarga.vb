Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Admin_Web
    
    ''' <summary>
    ''' The XmlType namespace must match the one used on the other side of the exchange, or the
    ''' elements will not bind to these properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1064.2"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.alarmservice.example/")>  _
    Public Class Object_Precarga
        
        ''' <summary>
        ''' No code keeps tipoCuenta and tipoCuenta_cod the same length. If tipoCuenta has 3 entries
        ''' and tipoCuenta_cod has 2, reading tipoCuenta_cod(2) to match the third name throws
        ''' IndexOutOfRangeException, so check both Length values before pairing by index.
        ''' </summary>
        Private tipoCuentaField() As String
        
        ''' <summary>
        ''' XmlSerializer writes an Integer array as one element holding one int child per entry. A
        ''' Nothing array is left out, and reading it back leaves the property Nothing, so test for
        ''' Nothing before using Length.
        ''' </summary>
        Private tipoCuenta_codField() As Integer
        
        ''' <summary>
        ''' codigoGrupo, codigoMinorista and estadoService are string arrays with no _cod companion,
        ''' so each list stands on its own.
        ''' </summary>
        Private codigoGrupoField() As String
        
        Private codigoMinoristaField() As String
        
        Private tipoAlarmaField() As String
        
        Private tipoAlarma_codField() As Integer
        
        Private estadoCuentaField() As String
        
        Private estadoCuenta_codField() As Integer
        
        Private tipoUsuarioField() As String
        
        ''' <summary>
        ''' The _cod arrays differ in element type. tipoCuenta_cod, tipoAlarma_cod, estadoCuenta_cod
        ''' and accion_cod hold Integer, while tipoUsuario_cod, tipoParametro_cod and plantilla_cod
        ''' hold String, so code that treats every _cod list alike must convert per list.
        ''' </summary>
        Private tipoUsuario_codField() As String
        
        Private tipoParametroField() As String
        
        Private tipoParametro_codField() As String
        
        Private estadoServiceField() As String
        
        Private plantillaField() As String
        
        Private plantilla_codField() As String
        
        Private accionField() As String
        
        Private accion_codField() As Integer
        
        ''' <summary>
        ''' claveDisponible, claveBorrado and claveHabilitado are single strings rather than arrays,
        ''' and they are stored and returned unchanged.
        ''' </summary>
        Private claveDisponibleField As String
        
        Private claveBorradoField As String
        
        Private claveHabilitadoField As String
        
        ''' <summary>
        ''' umbral is held as a String, not a number, so any numeric use needs a parse that can fail
        ''' on an empty string or Nothing.
        ''' </summary>
        Private umbralField As String
        
        Public Property tipoCuenta() As String()
            Get
                Return Me.tipoCuentaField
            End Get
            Set
                Me.tipoCuentaField = value
            End Set
        End Property
        
        Public Property tipoCuenta_cod() As Integer()
            Get
                Return Me.tipoCuenta_codField
            End Get
            Set
                Me.tipoCuenta_codField = value
            End Set
        End Property
        
        Public Property codigoGrupo() As String()
            Get
                Return Me.codigoGrupoField
            End Get
            Set
                Me.codigoGrupoField = value
            End Set
        End Property
        
        Public Property codigoMinorista() As String()
            Get
                Return Me.codigoMinoristaField
            End Get
            Set
                Me.codigoMinoristaField = value
            End Set
        End Property
        
        Public Property tipoAlarma() As String()
            Get
                Return Me.tipoAlarmaField
            End Get
            Set
                Me.tipoAlarmaField = value
            End Set
        End Property
        
        Public Property tipoAlarma_cod() As Integer()
            Get
                Return Me.tipoAlarma_codField
            End Get
            Set
                Me.tipoAlarma_codField = value
            End Set
        End Property
        
        Public Property estadoCuenta() As String()
            Get
                Return Me.estadoCuentaField
            End Get
            Set
                Me.estadoCuentaField = value
            End Set
        End Property
        
        Public Property estadoCuenta_cod() As Integer()
            Get
                Return Me.estadoCuenta_codField
            End Get
            Set
                Me.estadoCuenta_codField = value
            End Set
        End Property
        
        Public Property tipoUsuario() As String()
            Get
                Return Me.tipoUsuarioField
            End Get
            Set
                Me.tipoUsuarioField = value
            End Set
        End Property
        
        Public Property tipoUsuario_cod() As String()
            Get
                Return Me.tipoUsuario_codField
            End Get
            Set
                Me.tipoUsuario_codField = value
            End Set
        End Property
        
        Public Property tipoParametro() As String()
            Get
                Return Me.tipoParametroField
            End Get
            Set
                Me.tipoParametroField = value
            End Set
        End Property
        
        Public Property tipoParametro_cod() As String()
            Get
                Return Me.tipoParametro_codField
            End Get
            Set
                Me.tipoParametro_codField = value
            End Set
        End Property
        
        Public Property estadoService() As String()
            Get
                Return Me.estadoServiceField
            End Get
            Set
                Me.estadoServiceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' plantilla and plantilla_cod are both String arrays, so a length mismatch between them
        ''' only shows up when a caller indexes past the end of the shorter one.
        ''' </summary>
        Public Property plantilla() As String()
            Get
                Return Me.plantillaField
            End Get
            Set
                Me.plantillaField = value
            End Set
        End Property
        
        Public Property plantilla_cod() As String()
            Get
                Return Me.plantilla_codField
            End Get
            Set
                Me.plantilla_codField = value
            End Set
        End Property
        
        Public Property accion() As String()
            Get
                Return Me.accionField
            End Get
            Set
                Me.accionField = value
            End Set
        End Property
        
        Public Property accion_cod() As Integer()
            Get
                Return Me.accion_codField
            End Get
            Set
                Me.accion_codField = value
            End Set
        End Property
        
        Public Property claveDisponible() As String
            Get
                Return Me.claveDisponibleField
            End Get
            Set
                Me.claveDisponibleField = value
            End Set
        End Property
        
        Public Property claveBorrado() As String
            Get
                Return Me.claveBorradoField
            End Get
            Set
                Me.claveBorradoField = value
            End Set
        End Property
        
        Public Property claveHabilitado() As String
            Get
                Return Me.claveHabilitadoField
            End Get
            Set
                Me.claveHabilitadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Every setter accepts Nothing, which simply resets the field to Nothing.
        ''' </summary>
        Public Property umbral() As String
            Get
                Return Me.umbralField
            End Get
            Set
                Me.umbralField = value
            End Set
        End Property
    End Class
    
End Namespace
