' Stand-in for the DYMO label program's add-in (Dymo.DymoAddIn, Dymo.DymoLabels) and its
' LabelWriter printers, which can't be had here. Printers are the "|"-separated names in the
' DYMO_PRINTERS environment variable; a print appends the label's text to "<printer name>.txt" in
' the working directory. A label file holds one field name a line, in print order.

Namespace Dymo

    Public Interface DymoAddIn
        Function Open(ByVal FileName As String) As Boolean
        Function Print(ByVal Copies As Integer, ByVal ShowDialog As Boolean) As Boolean
        Function GetDymoPrinters() As String
        Function GetCurrentPrinterName() As String
        Function SelectPrinter(ByVal PrinterName As String) As Boolean
    End Interface

    Public Interface DymoLabels
        Function SetField(ByVal FieldName As String, ByVal FieldValue As String) As Boolean
    End Interface

    ''' <summary>
    ''' The one open label, shared by DymoAddInClass and DymoLabelsClass: field names in print
    ''' order, and their text.
    ''' </summary>
    Friend Module OpenLabel
        Friend Fields As List(Of String)
        Friend Values As New Dictionary(Of String, String)
    End Module

    Public Class DymoAddInClass
        Implements DymoAddIn

        Private CurrentPrinter As String

        Public Function Open(ByVal FileName As String) As Boolean Implements DymoAddIn.Open
            Dim local As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, FileName.Substring(FileName.LastIndexOf("\"c) + 1))
            OpenLabel.Fields = Nothing
            OpenLabel.Values.Clear()
            If Not File.Exists(local) Then Return False
            OpenLabel.Fields = New List(Of String)
            For Each line As String In File.ReadAllLines(local)
                If line.Trim() <> "" Then OpenLabel.Fields.Add(line.Trim())
            Next
            Return True
        End Function

        Public Function Print(ByVal Copies As Integer, ByVal ShowDialog As Boolean) As Boolean Implements DymoAddIn.Print
            Dim printer As String = GetCurrentPrinterName()
            If OpenLabel.Fields Is Nothing OrElse printer Is Nothing Then Return False
            Using output As New StreamWriter(printer & ".txt", True)
                For copy As Integer = 1 To Copies
                    For Each field As String In OpenLabel.Fields
                        output.WriteLine(If(OpenLabel.Values.ContainsKey(field), OpenLabel.Values(field), ""))
                    Next
                    output.WriteLine()
                Next
            End Using
            Return True
        End Function

        Public Function GetDymoPrinters() As String Implements DymoAddIn.GetDymoPrinters
            Return If(Environment.GetEnvironmentVariable("DYMO_PRINTERS"), "")
        End Function

        Public Function GetCurrentPrinterName() As String Implements DymoAddIn.GetCurrentPrinterName
            If CurrentPrinter IsNot Nothing Then Return CurrentPrinter
            Dim first As String = GetDymoPrinters().Split("|"c)(0)
            Return If(first = "", Nothing, first)
        End Function

        Public Function SelectPrinter(ByVal PrinterName As String) As Boolean Implements DymoAddIn.SelectPrinter
            If Array.IndexOf(GetDymoPrinters().Split("|"c), PrinterName) < 0 OrElse PrinterName = "" Then Return False
            CurrentPrinter = PrinterName
            Return True
        End Function
    End Class

    Public Class DymoLabelsClass
        Implements DymoLabels

        Public Function SetField(ByVal FieldName As String, ByVal FieldValue As String) As Boolean Implements DymoLabels.SetField
            If OpenLabel.Fields Is Nothing OrElse Not OpenLabel.Fields.Contains(FieldName) Then Return False
            OpenLabel.Values(FieldName) = FieldValue
            Return True
        End Function
    End Class

End Namespace
