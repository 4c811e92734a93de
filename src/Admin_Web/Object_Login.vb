' Object_Login is a flat, serializable record of eighteen values, and
' LoginCompletedEventArgs.Result casts its payload to this type. Each private field backs one
' public property whose getter and setter pass the value straight through, with no checks,
' conversions or links between fields. XmlSerializer works through the public properties, so each
' property name is also its XML element name, and renaming one breaks binding with the other side
' of the exchange.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Admin_Web
    
    ''' <summary>
    ''' XmlType puts the type in the namespace given here, so both ends of the exchange must use
    ''' that same namespace for elements to bind. Serializable also permits binary and session-state
    ''' serialization, and DebuggerStepThrough makes the debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1064.2"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.alarmservice.example/")>  _
    Public Class Object_Login
        
        ''' <summary>
        ''' resultcode, derechos, OpCodigo, tamanio_admin and diasHistorico are Integer and so start
        ''' at 0. With no matching Specified member, as value types they are always written, and an
        ''' element missing on read leaves 0 in place, which a caller cannot tell apart from a 0
        ''' that was actually sent.
        ''' </summary>
        Private resultcodeField As Integer
        
        ''' <summary>
        ''' String fields start as Nothing and stay Nothing when their element is absent, so callers
        ''' should test for Nothing before using them.
        ''' </summary>
        Private OpSqlGrField As String
        
        Private OpSqlMiField As String
        
        Private MinNombreField As String
        
        Private MinCodigoField As String
        
        Private derechosField As Integer
        
        Private OpNombreField As String
        
        Private OpCodigoField As Integer
        
        ''' <summary>
        ''' OpMayorista and minorista_horarios are Boolean and default to False, so an omitted
        ''' element reads the same as an explicit False.
        ''' </summary>
        Private OpMayoristaField As Boolean
        
        Private CodigoGrupoField As String
        
        Private version_admin_minField As String
        
        Private version_admin_nuevaField As String
        
        ''' <summary>
        ''' tamanio_admin is an Integer, so a value above 2,147,483,647 cannot be held here.
        ''' </summary>
        Private tamanio_adminField As Integer
        
        Private nombre_exeField As String
        
        Private minorista_horariosField As Boolean
        
        Private diasHistoricoField As Integer
        
        Private gmap1Field As String
        
        Private gmap2Field As String
        
        Public Property resultcode() As Integer
            Get
                Return Me.resultcodeField
            End Get
            Set
                Me.resultcodeField = value
            End Set
        End Property
        
        Public Property OpSqlGr() As String
            Get
                Return Me.OpSqlGrField
            End Get
            Set
                Me.OpSqlGrField = value
            End Set
        End Property
        
        Public Property OpSqlMi() As String
            Get
                Return Me.OpSqlMiField
            End Get
            Set
                Me.OpSqlMiField = value
            End Set
        End Property
        
        Public Property MinNombre() As String
            Get
                Return Me.MinNombreField
            End Get
            Set
                Me.MinNombreField = value
            End Set
        End Property
        
        Public Property MinCodigo() As String
            Get
                Return Me.MinCodigoField
            End Get
            Set
                Me.MinCodigoField = value
            End Set
        End Property
        
        Public Property derechos() As Integer
            Get
                Return Me.derechosField
            End Get
            Set
                Me.derechosField = value
            End Set
        End Property
        
        Public Property OpNombre() As String
            Get
                Return Me.OpNombreField
            End Get
            Set
                Me.OpNombreField = value
            End Set
        End Property
        
        Public Property OpCodigo() As Integer
            Get
                Return Me.OpCodigoField
            End Get
            Set
                Me.OpCodigoField = value
            End Set
        End Property
        
        Public Property OpMayorista() As Boolean
            Get
                Return Me.OpMayoristaField
            End Get
            Set
                Me.OpMayoristaField = value
            End Set
        End Property
        
        Public Property CodigoGrupo() As String
            Get
                Return Me.CodigoGrupoField
            End Get
            Set
                Me.CodigoGrupoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' version_admin_min and version_admin_nueva are kept as text, and nothing here parses or
        ''' compares them. A caller comparing them as plain strings would rank "10" before "9".
        ''' </summary>
        Public Property version_admin_min() As String
            Get
                Return Me.version_admin_minField
            End Get
            Set
                Me.version_admin_minField = value
            End Set
        End Property
        
        Public Property version_admin_nueva() As String
            Get
                Return Me.version_admin_nuevaField
            End Get
            Set
                Me.version_admin_nuevaField = value
            End Set
        End Property
        
        Public Property tamanio_admin() As Integer
            Get
                Return Me.tamanio_adminField
            End Get
            Set
                Me.tamanio_adminField = value
            End Set
        End Property
        
        Public Property nombre_exe() As String
            Get
                Return Me.nombre_exeField
            End Get
            Set
                Me.nombre_exeField = value
            End Set
        End Property
        
        Public Property minorista_horarios() As Boolean
            Get
                Return Me.minorista_horariosField
            End Get
            Set
                Me.minorista_horariosField = value
            End Set
        End Property
        
        Public Property diasHistorico() As Integer
            Get
                Return Me.diasHistoricoField
            End Get
            Set
                Me.diasHistoricoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' gmap1 and gmap2, like every other property here, store whatever the setter receives,
        ''' including Nothing or an empty string.
        ''' </summary>
        Public Property gmap1() As String
            Get
                Return Me.gmap1Field
            End Get
            Set
                Me.gmap1Field = value
            End Set
        End Property
        
        Public Property gmap2() As String
            Get
                Return Me.gmap2Field
            End Get
            Set
                Me.gmap2Field = value
            End Set
        End Property
    End Class
    
End Namespace
