' Stand-in for PanelTactil2017, the maker's touch panel, which is not served. PanelTactil shows
' ObjetoPanel items as touch tiles, NumFilasPanelInterno x NumColumnasPanelInterno a page, with
' arrows to page; a touch on a tile raises that item's ClickBoton.
Namespace PanelTactil2017

    Public Class ObjetoPanel
        Public Property Valor As Object
        Public Property Objeto As Object
        Public Event ClickBoton(sender As Object, e As ObjetoPanel)

        Friend texto As String = ""
        Friend info As String = ""
        Friend colorTexto As Color = Color.Black
        Friend colorInfo As Color = Color.Black
        Friend colorFondo As Color = Color.White
        Friend colorFondoInfo As Color = Color.White
        Friend mostrarInfo As Boolean
        Friend tamaño As Single = 9
        Friend estilo As FontStyle = FontStyle.Regular

        Public Sub New()
        End Sub

        ''' <summary>texto shows in colorTexto on colorFondo; info, when mostrarInfo, in colorInfo on
        ''' colorFondoInfo. texto2 and the last two arguments are taken and not used here.</summary>
        Public Sub New(valor As Object, texto As String, texto2 As String, colorTexto As Color, colorInfo As Color,
                       colorFondo As Color, colorFondoInfo As Color, info As String, mostrarInfo As Boolean,
                       tamaño As Single, estilo As FontStyle, arg12 As Boolean, arg13 As Boolean)
            Me.Valor = valor
            Me.texto = texto
            Me.colorTexto = colorTexto
            Me.colorInfo = colorInfo
            Me.colorFondo = colorFondo
            Me.colorFondoInfo = colorFondoInfo
            Me.info = info
            Me.mostrarInfo = mostrarInfo
            Me.tamaño = tamaño
            Me.estilo = estilo
        End Sub

        Friend Sub Pulsar(sender As Object)
            RaiseEvent ClickBoton(sender, Me)
        End Sub
    End Class

    Public Class PanelTactil
        Inherits UserControl

        Public Property ColorActivado As Boolean
        Public Property ColorFondoPanel As Color
        Public Property ColorLabelAccionPanel As Color
        Public Property ColorVisible As Boolean
        Public Property FlechaDerVisible As Boolean
        Public Property FlechaIzqVisible As Boolean
        Public Property MovimientoActivado As Boolean
        Public Property MovimientoVisible As Boolean
        Public Property NumColumnasPanelInterno As Integer = 1
        Public Property NumFilasPanelInterno As Integer = 1

        Private lista As New List(Of Object)
        Private pagina As Integer

        ''' <summary>Shows the items from the first page on; an empty list empties the panel.</summary>
        Public Sub MostrarLista(objetos As List(Of Object))
            lista = objetos
            pagina = 0
            Dibujar()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Dibujar()
        End Sub

        ''' <summary>The tiles' text grows and shrinks with the panel's font.</summary>
        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            Dibujar()
        End Sub

        Private Sub Dibujar()
            SuspendLayout()
            Do While Controls.Count > 0
                Controls(0).Dispose()
            Loop
            Dim porPagina As Integer = Math.Max(1, NumFilasPanelInterno * NumColumnasPanelInterno)
            Dim paginas As Integer = Math.Max(1, CInt(Math.Ceiling(lista.Count / porPagina)))
            Dim anchoFlecha As Integer = Math.Min(40, Width \ 6)
            Dim izq As Integer = If(FlechaIzqVisible, anchoFlecha, 0)
            Dim ancho As Integer = (Width - izq - If(FlechaDerVisible, anchoFlecha, 0)) \ Math.Max(1, NumColumnasPanelInterno)
            Dim alto As Integer = Height \ Math.Max(1, NumFilasPanelInterno)
            If FlechaIzqVisible Then Flecha("<", 0, anchoFlecha, pagina > 0, -1)
            If FlechaDerVisible Then Flecha(">", Width - anchoFlecha, anchoFlecha, pagina < paginas - 1, 1)
            For i As Integer = pagina * porPagina To Math.Min(lista.Count, (pagina + 1) * porPagina) - 1
                Dim n As Integer = i - pagina * porPagina
                Dim fila As Integer = n \ Math.Max(1, NumColumnasPanelInterno)
                Dim columna As Integer = n Mod Math.Max(1, NumColumnasPanelInterno)
                Controls.Add(Ficha(CType(lista(i), ObjetoPanel), New Rectangle(izq + columna * ancho + 2, fila * alto + 2, ancho - 4, alto - 4)))
            Next
            ResumeLayout()
        End Sub

        Private Sub Flecha(texto As String, x As Integer, ancho As Integer, activa As Boolean, paso As Integer)
            Dim boton As New Button With {.Text = texto, .Bounds = New Rectangle(x, 0, ancho, Height), .Enabled = activa,
                                          .FlatStyle = FlatStyle.Flat, .BackColor = Color.White}
            AddHandler boton.Click, Sub()
                                        pagina += paso
                                        Dibujar()
                                    End Sub
            Controls.Add(boton)
        End Sub

        Private Function Ficha(objeto As ObjetoPanel, limites As Rectangle) As Control
            Dim panel As New Panel With {.Bounds = limites, .BackColor = objeto.colorFondo, .BorderStyle = BorderStyle.FixedSingle}
            Dim fuente As New Font(Font.FontFamily, objeto.tamaño * Font.Size / DefaultFont.Size, objeto.estilo)
            Dim texto As New Label With {.Text = objeto.texto, .ForeColor = objeto.colorTexto, .Font = fuente,
                                         .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
            Dim info As New Label With {.Text = objeto.info, .ForeColor = objeto.colorInfo, .BackColor = objeto.colorFondoInfo,
                                        .Font = fuente, .Dock = DockStyle.Bottom, .Height = fuente.Height + 6,
                                        .TextAlign = ContentAlignment.MiddleCenter, .Visible = objeto.mostrarInfo}
            panel.Controls.Add(texto)
            panel.Controls.Add(info)
            For Each c As Control In New Control() {panel, texto, info}
                AddHandler c.Click, Sub(sender, e) objeto.Pulsar(sender)
            Next
            Return panel
        End Function
    End Class

End Namespace
