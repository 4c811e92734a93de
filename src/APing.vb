Imports System.Net.NetworkInformation

Namespace APing

    ''' <summary>
    ''' Ping to one host (the server lights of frmMain): HostName, Open, Ping(timeout) latency or -1, Close.
    ''' </summary>
    Public Class CPing
        ''' <summary>
        ''' Read by Ping.Send at each call, so it can change between pings without reopening.
        ''' </summary>
        Public HostName As String = ""
        Private pinger As Ping

        ''' <summary>
        ''' Creates the Ping that each later call reuses. It must run before Ping: otherwise Send is
        ''' called on Nothing and the Catch makes Ping return -1. It returns False only if
        ''' construction throws.
        ''' </summary>
        Public Function Open() As Boolean
            Try
                pinger = New Ping
                Return True
            Catch ex As Exception
                Debug.Print("Error ping " & ex.Message)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Returns the round trip in milliseconds on success. A timeout, any other status, or an
        ''' exception gives -1, so callers test for a negative result.
        ''' </summary>
        Public Function Ping(ByVal timeout As Integer) As Long
            Try
                Dim respuesta As PingReply = pinger.Send(HostName, timeout)
                If respuesta.Status = IPStatus.Success Then Return respuesta.RoundtripTime
            Catch ex As Exception
                Debug.Print("Error ping " & ex.Message)
            End Try
            Return -1
        End Function

        ''' <summary>
        ''' A second call finds pinger Nothing and only reassigns it; Open is needed again before
        ''' the next Ping.
        ''' </summary>
        Public Sub Close()
            If pinger IsNot Nothing Then pinger.Dispose()
            pinger = Nothing
        End Sub
    End Class

End Namespace
