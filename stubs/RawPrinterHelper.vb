' Stand-in for RawPrinterHelper, which sends raw bytes to a printer through the Windows spooler.
' There is no spooler here: the bytes are appended to a file named after the printer in the temp folder.
Public Class RawPrinterHelper
    Public Shared Function SendStringToPrinter(impresora As String, texto As String) As Boolean
        Dim nombre As String = impresora.Replace("\", "_").Replace("/", "_")
        IO.File.AppendAllText(IO.Path.Combine(IO.Path.GetTempPath(), nombre & ".prn"), texto, Text.Encoding.GetEncoding(28591))
        Return True
    End Function
End Class
