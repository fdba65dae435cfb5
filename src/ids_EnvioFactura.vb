''' <summary>
''' The order and send that a pending or served tile stands for, with the table's name and the
''' waiting minutes that the detail labels show.
''' </summary>
Public Class ids_EnvioFactura
    Public idVenta As Long
    Public idEnvio As Long
    Public NomMesa As String
    Public Minutos As String

    Public Sub New(ByVal idVenta As Long, ByVal idEnvio As Long, ByVal NomMesa As String, ByVal Minutos As String)
        Me.idVenta = idVenta
        Me.idEnvio = idEnvio
        Me.NomMesa = NomMesa
        Me.Minutos = Minutos
    End Sub
End Class
