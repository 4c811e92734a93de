Imports System.Threading

''' <summary>
''' Starts the program as its own start does (My.Application.Run shows frmLogin) on one UI thread,
''' runs each test's steps on that thread (the My.Forms default instances belong to it), and closes
''' every message box the program shows (and Mono's dialog for an unhandled exception), keeping its text.
''' </summary>
Public Module Programa
    Public ReadOnly Mensajes As New List(Of String)
    ''' <summary>The messages the start showed before the login form.</summary>
    Public MensajesDelInicio As List(Of String)
    ''' <summary>The button the next message boxes answer with (OK unless a test asks otherwise).</summary>
    Public Respuesta As DialogResult = DialogResult.OK
    Private puente As Control
    Private hilo As Thread

    Private Sub Iniciar()
        Dim listo As New ManualResetEventSlim
        Dim mostrado As New ManualResetEventSlim
        hilo = New Thread(Sub()
                              puente = New Control
                              puente.CreateControl()
                              Dim h = puente.Handle
                              Dim reloj As New System.Windows.Forms.Timer With {.Interval = 50}
                              AddHandler reloj.Tick, AddressOf CerrarMensajes
                              reloj.Start()
                              ' frmLogin is the default instance that the start shows; Shown comes after its Load.
                              AddHandler ZalteTix.My.MyProject.Forms.frmLogin.Shown, Sub() mostrado.Set()
                              listo.Set()
                              ZalteTix.My.MyProject.Application.Run(New String() {})
                              ' The program's loop ends when frmLogin closes (after an update); later steps still run here.
                              Application.Run()
                          End Sub)
        hilo.SetApartmentState(ApartmentState.STA)
        hilo.IsBackground = True
        hilo.Start()
        listo.Wait()
        mostrado.Wait(60000)
        MensajesDelInicio = En(Function() New List(Of String)(Mensajes))
    End Sub

    ''' <summary>Runs the steps on the program's UI thread and gives back what they return.</summary>
    Public Function En(Of T)(ByVal pasos As Func(Of T)) As T
        If hilo Is Nothing Then Iniciar()
        Return CType(puente.Invoke(pasos), T)
    End Function

    Public Sub En(ByVal pasos As Action)
        En(Function()
               pasos()
               Return True
           End Function)
    End Sub

    ''' <summary>Runs the steps and returns the text of the message boxes they showed.</summary>
    Public Function MensajesDe(ByVal pasos As Action) As List(Of String)
        En(Sub() Mensajes.Clear())
        En(pasos)
        Return En(Function() New List(Of String)(Mensajes))
    End Function

    ''' <summary>Raises a control's event as the user's action would (OnClick, OnLostFocus, OnCellContentClick...).</summary>
    Public Sub Disparar(ByVal control As Control, ByVal metodo As String, Optional ByVal args As EventArgs = Nothing)
        If args Is Nothing Then args = EventArgs.Empty
        control.GetType().GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, New Type() {args.GetType()}, Nothing).Invoke(control, New Object() {args})
    End Sub

    ''' <summary>A user's click on a grid's cell: it becomes the current cell, then the grid's Click and CellContentClick.</summary>
    Public Sub ClicFila(ByVal grilla As DataGridView, ByVal fila As Integer, Optional ByVal columna As Integer = 0)
        grilla.CurrentCell = grilla(columna, fila)
        Disparar(grilla, "OnClick")
        Disparar(grilla, "OnCellContentClick", New DataGridViewCellEventArgs(columna, fila))
    End Sub

    ''' <summary>A user's click on the grid's row whose cell in column col holds valor.</summary>
    Public Sub ElegirFila(ByVal grilla As DataGridView, ByVal col As Integer, ByVal valor As String)
        ClicFila(grilla, Columna(grilla, col).IndexOf(valor), col)
    End Sub

    ''' <summary>The texts of a grid's column, row by row ("" for an empty cell).</summary>
    Public Function Columna(ByVal grilla As DataGridView, ByVal col As Integer) As List(Of String)
        Return grilla.Rows.Cast(Of DataGridViewRow).Select(Function(r) If(r.Cells(col).Value, "").ToString).ToList()
    End Function

    Private Sub CerrarMensajes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If (f.GetType().Name = "MessageBoxForm" Or f.GetType().Name = "ThreadExceptionDialog") AndAlso f.Visible Then
                Dim campo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Mensajes.Add(If(campo Is Nothing, f.Text, CStr(campo.GetValue(f))))
                f.DialogResult = Respuesta
            End If
        Next
    End Sub
End Module
