' Stand-in for Microsoft.Office.Interop.Excel: Excel is a host program that is not on this machine.
' Only the members the program calls. SaveAs writes the cells as tab-separated rows to the named file.
Imports System.Collections.Generic
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

    <ProgId("Excel.Application")>
    Public Class Application
        Public Property Visible As Boolean
        Public ReadOnly Property Workbooks As New Workbooks(Me)
        Public Property ActiveWorkbook As Workbook
        Public Property Selection As Object

        ''' <summary>
        ''' The address is ignored: the returned Range is tied to no cell, so a Value or format set
        ''' on it goes nowhere, unlike Excel, where Range("A1") refers to that cell of the sheet.
        ''' </summary>
        Public Function Range(ByVal direccion As String) As Range
            Return New Range(Me)
        End Function

        Public Function Columns(ByVal columna As Integer) As Range
            Return New Range(Me)
        End Function

        Public Function Cells(ByVal fila As Integer, ByVal columna As Integer) As Range
            Return ActiveWorkbook.Celda(fila, columna)
        End Function

        Public Sub Quit()
            ActiveWorkbook = Nothing
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly aplicacion As Application

        Public Sub New(ByVal app As Application)
            aplicacion = app
        End Sub

        Public Function Add() As Workbook
            aplicacion.ActiveWorkbook = New Workbook()
            Return aplicacion.ActiveWorkbook
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly celdas As New Dictionary(Of Integer, Dictionary(Of Integer, Range))

        Friend Function Celda(ByVal fila As Integer, ByVal columna As Integer) As Range
            If Not celdas.ContainsKey(fila) Then celdas(fila) = New Dictionary(Of Integer, Range)
            If Not celdas(fila).ContainsKey(columna) Then celdas(fila)(columna) = New Range(Nothing)
            Return celdas(fila)(columna)
        End Function

        Public Sub SaveAs(ByVal archivo As String)
            Dim lineas As New List(Of String)
            Dim ultima As Integer = 0
            For Each fila As Integer In celdas.Keys
                ultima = Math.Max(ultima, fila)
            Next
            For fila As Integer = 1 To ultima
                Dim valores As New List(Of String)
                If celdas.ContainsKey(fila) Then
                    Dim maxima As Integer = 0
                    For Each columna As Integer In celdas(fila).Keys
                        maxima = Math.Max(maxima, columna)
                    Next
                    For columna As Integer = 1 To maxima
                        If celdas(fila).ContainsKey(columna) Then valores.Add(Convert.ToString(celdas(fila)(columna).Value)) Else valores.Add("")
                    Next
                End If
                lineas.Add(String.Join(vbTab, valores))
            Next
            System.IO.File.WriteAllLines(archivo, lineas)
        End Sub

        ''' <summary>
        ''' Does nothing and ignores its argument, unlike Excel, where Close shuts the workbook and
        ''' the argument decides whether changes are saved.
        ''' </summary>
        Public Sub Close(Optional ByVal guardar As Object = Nothing)
        End Sub
    End Class

    Public Class Range
        Private ReadOnly aplicacion As Application
        Public Property Value As Object
        Public Property ColumnWidth As Object
        Public Property VerticalAlignment As Object
        Public Property HorizontalAlignment As Object
        Public ReadOnly Property Font As New Font
        Public ReadOnly Property Interior As New Interior

        Public Sub New(ByVal app As Application)
            aplicacion = app
        End Sub

        Public Sub [Select]()
            aplicacion.Selection = Me
        End Sub
    End Class

    Public Class Font
        Public Property Bold As Object
        Public Property ColorIndex As Object
        Public Property Size As Object
    End Class

    Public Class Interior
        Public Property ColorIndex As Object
        Public Property Pattern As Object
    End Class

End Namespace
