Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Admin_Web
    
    ''' <summary>
    ''' Full account record returned through traerDatosCuentaCompletedEventArgs.Result. Scalars,
    ''' nested tables and one nested object travel in a single reply. A partial reply leaves the
    ''' missing parts at their defaults rather than failing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1064.2"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.alarmservice.example/")>  _
    Public Class Object_Cuenta
        
        ''' <summary>
        ''' resultado reads as 0 when the reply omits it. The class does not define what any value
        ''' means.
        ''' </summary>
        Private resultadoField As Integer
        
        ''' <summary>
        ''' These are kept as strings, so leading zeros and letters survive. Converting them to
        ''' numbers would turn a value such as 007 into 7.
        ''' </summary>
        Private codGrupoField As String
        
        Private codCuentaField As String
        
        ''' <summary>
        ''' Integer elements are parsed strictly, so text outside the Int32 range, such as
        ''' 2147483648, or non-numeric text makes the XmlSerializer reject the whole reply instead
        ''' of defaulting just this value to 0.
        ''' </summary>
        Private confiabilidadField As Integer
        
        ''' <summary>
        ''' Nothing here derives confiabilidad2 from confiabilidad or keeps the two equal, so each
        ''' arrives or defaults to 0 on its own.
        ''' </summary>
        Private confiabilidad2Field As Integer
        
        ''' <summary>
        ''' Any text is accepted here and in tipoAlarma and estado, and no list of allowed values is
        ''' enforced. A comparison against these values depends on exactly what the service sends,
        ''' including letter case and trailing spaces.
        ''' </summary>
        Private tipoCuentaField As String
        
        Private tipoAlarmaField As String
        
        Private estadoField As String
        
        ''' <summary>
        ''' An absent element leaves Nothing, while an empty element such as &lt;nombre /&gt; yields
        ''' an empty string. A caller checking for a missing value should test for both.
        ''' </summary>
        Private nombreField As String
        
        Private apellidoField As String
        
        Private direccionField As String
        
        Private barrioField As String
        
        Private localidadField As String
        
        Private codigoPostalField As String
        
        Private provinciaField As String
        
        Private areaField As String
        
        ''' <summary>
        ''' This is held as one string with no splitting or format check. Any separator inside it is
        ''' for the caller to interpret.
        ''' </summary>
        Private telefonosField As String
        
        Private emailField As String
        
        Private claveField As String
        
        Private claceOpField As String
        
        ''' <summary>
        ''' test1, test2 and maxSenales default to 0 when absent. There are no range checks on
        ''' either side of the call.
        ''' </summary>
        Private test1Field As Integer
        
        Private test2Field As Integer
        
        ''' <summary>
        ''' The class keeps this number and the senales table separately and never compares them, so
        ''' senales may hold more or fewer rows than maxSenales says.
        ''' </summary>
        Private maxSenalesField As Integer
        
        Private notasField As String
        
        ''' <summary>
        ''' fechaAlta, fechaBaja and minDateTime are strings, so the service's text is kept
        ''' unparsed. Format, culture and empty-value handling fall to the caller.
        ''' </summary>
        Private fechaAltaField As String
        
        ''' <summary>
        ''' No order between fechaAlta and fechaBaja is checked. Comparing the raw strings sorts by
        ''' text rather than by date: with day-first text, 01/01/2021 sorts before 31/12/2020 even
        ''' though it is later.
        ''' </summary>
        Private fechaBajaField As String
        
        Private minoristaField As String
        
        ''' <summary>
        ''' The Boolean fields read as False when absent, which is indistinguishable from an
        ''' explicit False.
        ''' </summary>
        Private chkHorarioField As Boolean
        
        Private chkTelCambiadoField As Boolean
        
        ''' <summary>
        ''' camaraWeb, camaraUser and camaraPass are three independent strings with no check that
        ''' they arrive together, so any one may be Nothing while the others are set.
        ''' </summary>
        Private camaraWebField As String
        
        Private camaraUserField As String
        
        Private camaraPassField As String
        
        ''' <summary>
        ''' This is an Integer like confiabilidad, so it is 0 when absent, and bad or overflowing
        ''' text fails the reply as a whole.
        ''' </summary>
        Private cmbPoliField As Integer
        
        ''' <summary>
        ''' This flag and chkCualquierSenalEsTest are stored apart from the test1 and test2
        ''' integers. Nothing here links a flag to those values or changes one when the other is
        ''' set.
        ''' </summary>
        Private chkDriverCambiadoField As Boolean
        
        Private chkCualquierSenalEsTestField As Boolean
        
        Private plantillaField As String
        
        ''' <summary>
        ''' minDateTime gets the same unparsed treatment as the other date strings, and nothing here
        ''' compares it with fechaAlta or fechaBaja.
        ''' </summary>
        Private minDateTimeField As String
        
        ''' <summary>
        ''' latlon is a single string; this class neither splits nor validates it.
        ''' </summary>
        Private latlonField As String
        
        ''' <summary>
        ''' Each DataTable is serialized with its schema and rows, and a table needs a TableName
        ''' before it can be written. Nothing means no table was sent, which is different from an
        ''' empty table with zero rows.
        ''' </summary>
        Private contactosField As System.Data.DataTable
        
        Private zonasField As System.Data.DataTable
        
        Private usuariosField As System.Data.DataTable
        
        Private senalesField As System.Data.DataTable
        
        ''' <summary>
        ''' Object_Instalacion has no members, so this property carries no data even when the
        ''' element is present. It is Nothing when the element is absent.
        ''' </summary>
        Private instalacionField As Object_Instalacion
        
        Private horariosEstadosField As System.Data.DataTable
        
        Private horariosPermitidosField As System.Data.DataTable
        
        Private notas_detalleField As System.Data.DataTable
        
        ''' <summary>
        ''' Property names double as XML element names and are written in declaration order.
        ''' Renaming claceOp or any other member would stop it binding and leave it at its default.
        ''' </summary>
        Public Property resultado() As Integer
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like every setter in this class, this one stores the value without trimming or
        ''' validation, and the getter returns it unchanged. Whitespace or padding sent by the
        ''' service therefore reaches the caller as is.
        ''' </summary>
        Public Property codGrupo() As String
            Get
                Return Me.codGrupoField
            End Get
            Set
                Me.codGrupoField = value
            End Set
        End Property
        
        Public Property codCuenta() As String
            Get
                Return Me.codCuentaField
            End Get
            Set
                Me.codCuentaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' On serialization an Integer property is always written, even at 0, because it has no
        ''' Nothing state. A String property left at Nothing is left out of the XML instead.
        ''' </summary>
        Public Property confiabilidad() As Integer
            Get
                Return Me.confiabilidadField
            End Get
            Set
                Me.confiabilidadField = value
            End Set
        End Property
        
        Public Property confiabilidad2() As Integer
            Get
                Return Me.confiabilidad2Field
            End Get
            Set
                Me.confiabilidad2Field = value
            End Set
        End Property
        
        Public Property tipoCuenta() As String
            Get
                Return Me.tipoCuentaField
            End Get
            Set
                Me.tipoCuentaField = value
            End Set
        End Property
        
        Public Property tipoAlarma() As String
            Get
                Return Me.tipoAlarmaField
            End Get
            Set
                Me.tipoAlarmaField = value
            End Set
        End Property
        
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        Public Property nombre() As String
            Get
                Return Me.nombreField
            End Get
            Set
                Me.nombreField = value
            End Set
        End Property
        
        Public Property apellido() As String
            Get
                Return Me.apellidoField
            End Get
            Set
                Me.apellidoField = value
            End Set
        End Property
        
        Public Property direccion() As String
            Get
                Return Me.direccionField
            End Get
            Set
                Me.direccionField = value
            End Set
        End Property
        
        Public Property barrio() As String
            Get
                Return Me.barrioField
            End Get
            Set
                Me.barrioField = value
            End Set
        End Property
        
        Public Property localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as text like the codes above, so a postal code with leading zeros or letters
        ''' round-trips unchanged.
        ''' </summary>
        Public Property codigoPostal() As String
            Get
                Return Me.codigoPostalField
            End Get
            Set
                Me.codigoPostalField = value
            End Set
        End Property
        
        Public Property provincia() As String
            Get
                Return Me.provinciaField
            End Get
            Set
                Me.provinciaField = value
            End Set
        End Property
        
        Public Property area() As String
            Get
                Return Me.areaField
            End Get
            Set
                Me.areaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter returns whatever single string was received. An empty element gives an empty
        ''' string, not Nothing, so an "if Nothing" test alone misses it.
        ''' </summary>
        Public Property telefonos() As String
            Get
                Return Me.telefonosField
            End Get
            Set
                Me.telefonosField = value
            End Set
        End Property
        
        Public Property email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        Public Property clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property
        
        Public Property claceOp() As String
            Get
                Return Me.claceOpField
            End Get
            Set
                Me.claceOpField = value
            End Set
        End Property
        
        Public Property test1() As Integer
            Get
                Return Me.test1Field
            End Get
            Set
                Me.test1Field = value
            End Set
        End Property
        
        Public Property test2() As Integer
            Get
                Return Me.test2Field
            End Get
            Set
                Me.test2Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' A value set here is not clamped or checked against anything, and a negative number is
        ''' stored and serialized as given.
        ''' </summary>
        Public Property maxSenales() As Integer
            Get
                Return Me.maxSenalesField
            End Get
            Set
                Me.maxSenalesField = value
            End Set
        End Property
        
        Public Property notas() As String
            Get
                Return Me.notasField
            End Get
            Set
                Me.notasField = value
            End Set
        End Property
        
        Public Property fechaAlta() As String
            Get
                Return Me.fechaAltaField
            End Get
            Set
                Me.fechaAltaField = value
            End Set
        End Property
        
        Public Property fechaBaja() As String
            Get
                Return Me.fechaBajaField
            End Get
            Set
                Me.fechaBajaField = value
            End Set
        End Property
        
        Public Property minorista() As String
            Get
                Return Me.minoristaField
            End Get
            Set
                Me.minoristaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is written as true or false. On reading, the XML boolean forms 1 and 0 are accepted
        ''' too, while any other text fails the whole reply.
        ''' </summary>
        Public Property chkHorario() As Boolean
            Get
                Return Me.chkHorarioField
            End Get
            Set
                Me.chkHorarioField = value
            End Set
        End Property
        
        Public Property chkTelCambiado() As Boolean
            Get
                Return Me.chkTelCambiadoField
            End Get
            Set
                Me.chkTelCambiadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The string is stored as given. No URL parsing or format check happens in this class.
        ''' </summary>
        Public Property camaraWeb() As String
            Get
                Return Me.camaraWebField
            End Get
            Set
                Me.camaraWebField = value
            End Set
        End Property
        
        Public Property camaraUser() As String
            Get
                Return Me.camaraUserField
            End Get
            Set
                Me.camaraUserField = value
            End Set
        End Property
        
        Public Property camaraPass() As String
            Get
                Return Me.camaraPassField
            End Get
            Set
                Me.camaraPassField = value
            End Set
        End Property
        
        Public Property cmbPoli() As Integer
            Get
                Return Me.cmbPoliField
            End Get
            Set
                Me.cmbPoliField = value
            End Set
        End Property
        
        Public Property chkDriverCambiado() As Boolean
            Get
                Return Me.chkDriverCambiadoField
            End Get
            Set
                Me.chkDriverCambiadoField = value
            End Set
        End Property
        
        Public Property chkCualquierSenalEsTest() As Boolean
            Get
                Return Me.chkCualquierSenalEsTestField
            End Get
            Set
                Me.chkCualquierSenalEsTestField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is any text the service sends, with no link to other members. Nothing here loads or
        ''' applies it.
        ''' </summary>
        Public Property plantilla() As String
            Get
                Return Me.plantillaField
            End Get
            Set
                Me.plantillaField = value
            End Set
        End Property
        
        Public Property minDateTime() As String
            Get
                Return Me.minDateTimeField
            End Get
            Set
                Me.minDateTimeField = value
            End Set
        End Property
        
        Public Property latlon() As String
            Get
                Return Me.latlonField
            End Get
            Set
                Me.latlonField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter returns the held DataTable itself, not a copy. Rows added or changed through
        ''' the returned table therefore change what this object holds and what it would serialize
        ''' next.
        ''' </summary>
        Public Property contactos() As System.Data.DataTable
            Get
                Return Me.contactosField
            End Get
            Set
                Me.contactosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning Nothing drops the table, and it is then left out on serialization rather than
        ''' written as an empty table.
        ''' </summary>
        Public Property zonas() As System.Data.DataTable
            Get
                Return Me.zonasField
            End Get
            Set
                Me.zonasField = value
            End Set
        End Property
        
        Public Property usuarios() As System.Data.DataTable
            Get
                Return Me.usuariosField
            End Get
            Set
                Me.usuariosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A received table carries whatever schema the service sent, so column names and types
        ''' come from the reply, not from this class. Code that reads columns by name must match
        ''' them.
        ''' </summary>
        Public Property senales() As System.Data.DataTable
            Get
                Return Me.senalesField
            End Get
            Set
                Me.senalesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is returned by reference like the tables. Replacing it with another
        ''' Object_Instalacion instance changes what is written for the instalacion element.
        ''' </summary>
        Public Property instalacion() As Object_Instalacion
            Get
                Return Me.instalacionField
            End Get
            Set
                Me.instalacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This table and horariosPermitidos are held independently of chkHorario. The flag neither
        ''' clears nor requires either table here, so a reply may set it and send neither.
        ''' </summary>
        Public Property horariosEstados() As System.Data.DataTable
            Get
                Return Me.horariosEstadosField
            End Get
            Set
                Me.horariosEstadosField = value
            End Set
        End Property
        
        Public Property horariosPermitidos() As System.Data.DataTable
            Get
                Return Me.horariosPermitidosField
            End Get
            Set
                Me.horariosPermitidosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The underscore is part of the element name, so the XML must spell notas_detalle exactly.
        ''' The table is filled separately from the notas string, and neither is derived from the
        ''' other.
        ''' </summary>
        Public Property notas_detalle() As System.Data.DataTable
            Get
                Return Me.notas_detalleField
            End Get
            Set
                Me.notas_detalleField = value
            End Set
        End Property
    End Class
    
End Namespace
