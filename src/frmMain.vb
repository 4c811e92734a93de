''' <summary>
''' Main window of the program: its menu items open other forms, each gated by comparing the shared
''' level derechos with a threshold, where a lower number grants more access. Load sets derechos to
''' 1 and conectado_a_SRV to 0, then runs the ping check once; after that the verifica timer keeps
''' pinging up to three hosts whose names are typed on the modificaserver form, coloring srv1 to
''' srv3 green or red. When a host stops answering and conectado_a_SRV holds that host's number, the
''' shared variable drops back to 0. ReadConfig uses SimpleCrypt to decode a semicolon-separated
''' configuration file. Closing this window, including the timed close at 03:01, also closes
''' frmLogin.
''' </summary>
Public Class frmMain


    Private Sub AdminCuentasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdminCuentasToolStripMenuItem.Click
        frmAltadeCuentas.Show()
    End Sub

    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Without this the login form would stay open after the main window closes, whether the
        ' user closed it or verifica_Tick did at 03:01.
        frmLogin.Close()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With 1, the connection-parameters item, which needs 0, stays shut, while every other
        ' level check in this form passes.
        derechos = 1
        conectado_a_SRV = 0
        ' Calling the tick handler directly colors the server labels at once instead of after the
        ' first timer interval.
        verifica_Tick(sender, e)
    End Sub

    Private Sub ServicesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServicesToolStripMenuItem.Click
        ' 99 is the loosest threshold used here, so nearly any level gets through.
        If derechos <= 99 Then

            frmModifServiciosTecnicos.Show()
        End If
    End Sub

    ''' <summary>
    ''' Returns the fields of the last decoded line that does not start with "#"; earlier lines are
    ''' read but overwritten.
    ''' </summary>
    Function ReadConfig(ByVal filename As String) As String()
        Dim NLinea As String = ""

        Dim linea As String
        ' Default result, a two-element array of empty strings, which is what callers get if the
        ' file cannot be opened.
        Dim carga_linea() As String = Split(";", ";")
        ReadConfig = carga_linea
        Try
            ' The file is opened relative to the current directory with fixed file number 1; any
            ' failure from here on jumps to the Catch.
            FileOpen(1, ".\" & filename, OpenMode.Input)
            While Not EOF(1)
                linea = ""
                ' Input reads one comma- or newline-delimited field, so a stored line containing
                ' commas arrives in several pieces.
                Input(1, linea)
                ' Lines are stored encoded and decoded before the comment check; an empty decoded
                ' line is not "#" and yields a one-element array.
                NLinea = SimpleCrypt(linea)
                If Mid(NLinea, 1, 1) <> "#" Then
                    carga_linea = Split(NLinea, ";")
                End If
            End While
            ReadConfig = carga_linea
            FileClose(1) 'Cerramos el archivo
        Catch
            MsgBox("No se encontró el archivo: " & vbCrLf & My.Application.Info.DirectoryPath & "\" & filename, vbCritical, "No se pudo abrir el archivo de configuración")
            ' Closing number 1 here frees it even when the open failed partway, so a later call
            ' can reuse the same number.
            FileClose(1)
        End Try

    End Function

    ''' <summary>
    ''' Flips each character across the 128 boundary, so applying it twice restores the text: "A"
    ''' (65) becomes code 193, and 193 becomes 65 again.
    ''' </summary>
    Public Function SimpleCrypt(ByVal Text As String) As String
        Dim valor As String = ""
        Dim i As Integer

        For i = 1 To Len(Text)
            If Asc(Mid(Text, i, 1)) < 128 Then
                valor = Asc(Mid(Text, i, 1)) + 128
            Else
                ' A character with code exactly 128 matches neither branch, so valor keeps the
                ' result from the previous character.
                If Asc(Mid(Text, i, 1)) > 128 Then
                    valor = Asc(Mid(Text, i, 1)) - 128
                End If
            End If
            ' The Mid statement rewrites the character in place in the ByVal copy, leaving the
            ' caller's string untouched.
            Mid(Text, i, 1) = Chr(valor)
        Next

        Return Text
    End Function


    ''' <summary>
    ''' Pings the three configured hosts in turn; each block is the same apart from the label and
    ''' the conectado_a_SRV number it checks.
    ''' </summary>
    Private Sub verifica_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles verifica.Tick
        Dim pingSender As APing.CPing
        Dim test
        ' The outer Catch swallows every error, so an exception in one host's block skips the
        ' remaining hosts for this tick without any message.
        Try
            Try
                ' This matches on every tick during minute 03:01; disabling the timer first stops
                ' further ticks while the form closes.
                If Now.Hour = 3 And Now.Minute = 1 Then
                    verifica.Enabled = False
                    Close()
                End If
            Catch
            End Try

            ' Each Ping can block for up to its 1000 argument, so pending UI messages are
            ' processed between hosts.
            Application.DoEvents()
            pingSender = New APing.CPing
            pingSender.HostName = modificaserver.server.Text
            ' An empty host name leaves the label's color and text as they were.
            If pingSender.HostName <> "" Then
                If pingSender.Open Then
                    test = pingSender.Ping(1000) 'latency in ms
                    ' -1 is taken as no reply; any other value counts as reachable.
                    If test <> -1 Then
                        If srv1.BackColor = Color.Red Then
                        End If
                        srv1.BackColor = Color.Green
                    Else
                        If srv1.BackColor = Color.Green Then
                            ' Only a green-to-red change clears the connection, and only when this
                            ' is the server conectado_a_SRV points to.
                            If conectado_a_SRV = 1 Then
                                conectado_a_SRV = 0
                            End If
                        End If
                        srv1.Text = ""
                        srv1.BackColor = Color.Red
                    End If
                    pingSender.Close()
                Else
                    ' A failure to open the ping object also shows the host as down, but unlike a
                    ' failed reply it neither clears the text nor resets conectado_a_SRV.
                    srv1.BackColor = Color.Red
                End If
            End If

            Application.DoEvents()
            pingSender = New APing.CPing
            ' Second host: same rules, resetting conectado_a_SRV only when it equals 2.
            pingSender.HostName = modificaserver.server2.Text
            If pingSender.HostName <> "" Then
                If pingSender.Open Then
                    test = pingSender.Ping(1000) 'latency in ms
                    If test <> -1 Then
                        If srv2.BackColor = Color.Red Then
                        End If
                        srv2.BackColor = Color.Green
                    Else
                        If srv2.BackColor = Color.Green Then
                            If conectado_a_SRV = 2 Then
                                conectado_a_SRV = 0
                            End If
                        End If
                        srv2.Text = ""
                        srv2.BackColor = Color.Red
                    End If
                    pingSender.Close()
                Else
                    srv2.BackColor = Color.Red
                End If
            End If
            'ping servidor3
            Application.DoEvents()
            pingSender = New APing.CPing
            ' Third host: same rules, resetting conectado_a_SRV only when it equals 3.
            pingSender.HostName = modificaserver.server3.Text
            If pingSender.HostName <> "" Then
                If pingSender.Open Then
                    test = pingSender.Ping(1000) 'latency in ms
                    If test <> -1 Then
                        If srv3.BackColor = Color.Red Then
                        End If
                        srv3.BackColor = Color.Green
                    Else
                        If srv3.BackColor = Color.Green Then
                            If conectado_a_SRV = 3 Then
                                conectado_a_SRV = 0
                            End If
                        End If
                        srv3.Text = ""
                        srv3.BackColor = Color.Red
                    End If
                    pingSender.Close()
                Else
                    srv3.BackColor = Color.Red
                End If
            End If
            Application.DoEvents()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ParámetrosDeConexiónToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParámetrosDeConexiónToolStripMenuItem.Click
        ' The only item here that requires level 0, the most privileged.
        If derechos = 0 Then
            modificaserver.Show()
        End If
    End Sub

  
    Private Sub Vuelve_a_principal_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vuelve_a_principal.Tick
    End Sub

    Private Sub MinoristasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinoristasToolStripMenuItem.Click
        ' NivelRequeridoMinimo is shared state overwritten on each of these clicks, so it holds
        ' the threshold of the last item chosen.
        NivelRequeridoMinimo = 5
        If derechos <= NivelRequeridoMinimo Then
            frmAltaMinoristas.Show()
        End If
    End Sub

    Private Sub AbonadosEntornoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbonadosEntornoToolStripMenuItem.Click
        NivelRequeridoMinimo = 99
        If derechos <= NivelRequeridoMinimo Then
            frmAbonadosEntorno.Show()
        End If
    End Sub

    Private Sub NovedadesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NovedadesToolStripMenuItem.Click
        NivelRequeridoMinimo = 99
        If derechos <= NivelRequeridoMinimo Then
            frmNovedades.Show()
        End If
    End Sub

    Private Sub ReportesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportesToolStripMenuItem.Click
        If derechos <= 99 Then
            frmreporte_rapido_minorista.Show()
        End If
    End Sub

    Private Sub CantidadDeSeñalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CantidadDeSeñalesToolStripMenuItem.Click
        If derechos <= 99 Then
            frmVerifica_senales_exceso.Show()
        End If
    End Sub

    Private Sub OperadoresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OperadoresToolStripMenuItem.Click
        If derechos <= 2 Then
            frmOperadores.Show()

        End If
    End Sub

    Private Sub PlantillasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlantillasToolStripMenuItem.Click
        If derechos <= 3 Then
            frmSenales.Show()
        End If
    End Sub

    Private Sub GruposToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GruposToolStripMenuItem.Click
        If derechos <= 3 Then
            frmGrupos.Show()
        End If
    End Sub

    Private Sub EquiposToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EquiposToolStripMenuItem.Click
        If derechos <= 5 Then
            frmTipoAlarma.Show()
        End If
    End Sub

    Private Sub CambioDeOperadorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambioDeOperadorToolStripMenuItem.Click
        If derechos <= 6 Then
            frmSesion.Show()
        End If
    End Sub

    Private Sub TiposDeCuentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiposDeCuentaToolStripMenuItem.Click
        If derechos <= 6 Then
            frmTiposDeCuentas.Show()
        End If
    End Sub

    Private Sub actualiza_timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles actualiza_timer.Tick

        actualizacion(0)

    End Sub

    Private Sub VerFiltrosActivosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerFiltrosActivosToolStripMenuItem.Click
        frmFiltrosVer.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmSenales.Show()
    End Sub

    Private Sub EquivalenciasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EquivalenciasToolStripMenuItem.Click
        If derechos <= 1 Then
            frmEquivalencias.Show()
        End If
    End Sub

    Private Sub OperadoresParserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OperadoresParserToolStripMenuItem.Click
        frmParser.Show()
    End Sub

    Private Sub FeriadosNacionalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FeriadosNacionalesToolStripMenuItem.Click
        ' Of all the gated items, only this one tells the user when access is denied; the others
        ' silently do nothing.
        If derechos <= 1 Then
            frmFeriados.Show()
        Else
            MsgBox("No tiene acceso a este módulo")
        End If
    End Sub
End Class
