Option Explicit On
Option Strict On

Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAltadeCuentas

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declares the controls of a Windows Forms form as Friend WithEvents fields, along with a few
    ''' private and public state fields. WithEvents lets any method of the class handle a control's
    ''' events through a Handles clause. VB also moves those handlers whenever a field is
    ''' reassigned, so a control replaced through its field keeps its handlers. Friend makes each
    ''' control reachable from any code in the same assembly, not just from the form. The state
    ''' fields hold their default values, Nothing or False, until some code assigns them, so any
    ''' code that reads them must allow for that starting state.
    ''' </summary>
    Friend WithEvents senales_acciones As System.Windows.Forms.ComboBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txt_sen_trestablec As System.Windows.Forms.TextBox
    Friend WithEvents txt_sen_parrest As System.Windows.Forms.TextBox
    Friend WithEvents txt_sen_parametro As System.Windows.Forms.TextBox
    Friend WithEvents txt_sen_codrest As System.Windows.Forms.TextBox
    Friend WithEvents txt_sen_codigo As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These check boxes are independent of each other; unlike radio buttons, checking one never
    ''' clears another, so any combination of the three can be on at once.
    ''' </summary>
    Friend WithEvents chksms_senales As System.Windows.Forms.CheckBox
    Friend WithEvents chkemail As System.Windows.Forms.CheckBox
    Friend WithEvents chkaccionar As System.Windows.Forms.CheckBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    ''' <summary>
    ''' A button declared here raises Click only to handlers attached with Handles or AddHandler; if
    ''' none is attached, pressing it does nothing.
    ''' </summary>
    Friend WithEvents btnAddFila As System.Windows.Forms.Button
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents encontrado As System.Windows.Forms.Label
    Friend WithEvents chk_llamar_contactos As System.Windows.Forms.CheckBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents btncancelarhorarios As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    ''' <summary>
    ''' A ContextMenuStrip appears only once it is assigned to a control's ContextMenuStrip property
    ''' or opened from code, and declaring the field does neither.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Label33 As Label
    Friend WithEvents isis_bpm_usuario As TextBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents txtContrasenaCamarasZonas As TextBox
    Friend WithEvents txtUsuarioCamarasZonas As TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents txtWebCamarasZonas As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents txtCamaraZona As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents GroupBox9 As GroupBox
    ''' <summary>
    ''' WinForms radio buttons exclude each other only within the same parent container, so whether
    ''' radNoProcede clears these two depends on which control holds it.
    ''' </summary>
    Friend WithEvents RadEXTERNA As RadioButton
    Friend WithEvents RadINTERNA As RadioButton
    ''' <summary>
    ''' SelectedItem is Nothing and SelectedIndex is -1 until the user or code picks an entry, so
    ''' any code that reads either combo box must handle the case where nothing is selected.
    ''' </summary>
    Friend WithEvents cmbTipoParametro As ComboBox
    Friend WithEvents Label40 As Label
    Friend WithEvents txtCodCuentaAnterior As TextBox
    Friend WithEvents txtCodGrupoAnterior As TextBox
    Friend WithEvents btnMostrarEnMapa As Button
    Friend WithEvents Label41 As Label
    ''' <summary>
    ''' Reading a TextBox's Text gives an empty string rather than Nothing when the box is empty, so
    ''' Trim or Length on its contents is safe from NullReferenceException, unlike the String fields
    ''' below.
    ''' </summary>
    Friend WithEvents txtLatLon As TextBox
    Friend WithEvents Button19 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button20 As Button
    Friend WithEvents radNoProcede As RadioButton
    Friend WithEvents cmbTipoCuenta As ComboBox

    ''' <summary>
    ''' These String fields start as Nothing, not "". VB's = and &lt;&gt; treat Nothing and ""
    ''' as equal. Calling a member such as Trim or Length on one of them before it is assigned
    ''' throws NullReferenceException.
    ''' </summary>
    Private ultFilaContacto As String
    Private ultFilaZona As String
    Private ultFilaUsuario As String
    Private ultFilaHorario As String
    Private ultFilaSenales As String
    Private ultFilaHP As String

    ''' <summary>
    ''' Booleans start False. traerDatos alone is Public, so code outside the form can set it at
    ''' any point in the form's life.
    ''' </summary>
    Private BASADO As Boolean
    ''' <summary>
    ''' As a plain field rather than a property, setting it raises no event and runs no code; the
    ''' form sees the new value only the next time its own code reads the field.
    ''' </summary>
    Public traerDatos As Boolean
    ''' <summary>
    ''' All code paths that test this flag or BASADO take the False branch until something sets
    ''' them, since neither has an initializer.
    ''' </summary>
    Private PRIMER_CONTACTO As Boolean

    ''' <summary>
    ''' The same rule applies here: each of these starts as Nothing until assigned. Compare them
    ''' with = or String.IsNullOrEmpty rather than calling members on them.
    ''' </summary>
    Private clave_disponible As String
    Private clave_borrado As String
    Private clave_habilitado As String
    Private o As Admin_Web.Object_Cuenta

End Class
