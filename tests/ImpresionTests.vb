''' <summary>
''' Checks that cutting a ticket writes each tilde-separated code as a byte, followed by three zero
''' bytes, to a temporary .prn file named after the printer.
''' </summary>
Public Class ImpresionTests

    <Fact>
    Sub ElCorteEnviaCadaCodigoDeLaSecuencia()
        Dim form As frmPrincipal = Abrir(NuevaBase())
        Dim impresora As String = Guid.NewGuid().ToString()
        form.CortarTicket(impresora, "27~105", "")
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), impresora & ".prn")
        Assert.Equal(New Byte() {27, 105, 0, 0, 0}, IO.File.ReadAllBytes(archivo))
        IO.File.Delete(archivo)
        form.Dispose()
    End Sub

End Class
