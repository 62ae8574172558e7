' Stand-in for Crystal Reports: the printing options of a report.
Namespace [Shared]

    Public Class PrintOptions
        ''' <summary>
        ''' The printer PrintToPrinter prints on; empty for the default printer.
        ''' </summary>
        Public Property PrinterName As String = ""
    End Class

End Namespace
