''' <summary>
''' A touch switch: a touch toggles Valor, shows it and raises CambiaValor. Setting Valor from code
''' only shows it.
''' </summary>
Public Class btnOnOff
    Inherits UserControl

    Public Event CambiaValor()
    Public Property Linea As Integer

    Private _valor As Boolean
    Private ReadOnly etiqueta As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
                                                 .ForeColor = Color.White, .Text = "OFF", .BackColor = Color.Gray}

    Public Sub New()
        Controls.Add(etiqueta)
        AddHandler etiqueta.Click, Sub() Pulsar()
    End Sub

    Public Property Valor As Boolean
        Get
            Return _valor
        End Get
        Set(value As Boolean)
            _valor = value
            etiqueta.Text = If(value, "ON", "OFF")
            etiqueta.BackColor = If(value, Color.SeaGreen, Color.Gray)
        End Set
    End Property

    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        Pulsar()
    End Sub

    Private Sub Pulsar()
        Valor = Not Valor
        RaiseEvent CambiaValor()
    End Sub
End Class
