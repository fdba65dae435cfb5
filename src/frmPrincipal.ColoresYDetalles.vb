' Drives the colour palette and the order-detail grids of the main form. cargarColorDefecto picks
' one of six palettes from Colorvista and returns a shade. It also stores the default and hover
' backgrounds, and the detail loaders later paint the default one on served cells, so it must run
' first for those cells to get a palette colour. The click handlers take an ids_EnvioFactura from
' the panel event, keep the sale and dispatch ids in Valor and valorEnvio, fill the header labels,
' empty the grids and refill them through ObtenerDatosDetalle and ObtenerDatosDetalleHechos. Those
' loaders read dispatch lines through conexion, expand each line into one row per unit and filter
' the units by served state, with every query and column name taken from Traducir.traducir.
Option Strict Off
Imports System.Data.OleDb
Imports UtilidadesNet

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both click handlers set this back to False after every grid reload; nothing in this file
    ''' reads it.
    ''' </summary>
    Dim expandirGrid As Boolean
    ''' <summary>
    ''' Background painted on served cells by the detail loaders. Only cargarColorDefecto assigns
    ''' it, so it stays Color.Empty until that runs with Colorvista between 1 and 6.
    ''' </summary>
    Dim ColorDefecto_Backcolor As Color
    ''' <summary>
    ''' Hover background picked with the palette in cargarColorDefecto; it is assigned here but not
    ''' read in this file.
    ''' </summary>
    Dim ColorHover_Backcolor As Color
    ''' <summary>
    ''' Palette selector: 1 to 6 choose a palette, and any other value leaves both stored colours
    ''' unchanged and makes cargarColorDefecto return White.
    ''' </summary>
    Dim Colorvista As Integer
    ''' <summary>
    ''' Supplies the focus and normal button backgrounds used to mark which view button (all, not
    ''' served, served) is active.
    ''' </summary>
    Dim gestionColoresv As ColorearNet
    ''' <summary>
    ''' Shared by every instance; the exit button sets it to Nothing so it does not keep pointing at
    ''' a form that is closing.
    ''' </summary>
    Private Shared formActivo As frmPrincipal


    ''' <summary>
    ''' Returns shade indice of the current palette, where 1 is the strongest and 6 the palest, and
    ''' indices outside 1 to 6 give White. As a side effect it also stores the default and hover
    ''' colours. For palettes 2 to 6 the default is shade 1 and the hover is shade 6. Palette 1
    ''' differs: default is shade 2 (93,173,226) and hover is shade 4 (174,214,241).
    ''' </summary>
    Public Function cargarColorDefecto(ByVal indice As Integer) As Color
        Dim colorDef As Color = Color.White

        ' Each branch sets the two stored colours before the Select, so any call with a valid
        ' Colorvista refreshes them, even when indice is out of range.
        If Me.Colorvista = 1 Then ' color por defecto
            Me.ColorDefecto_Backcolor = Color.FromArgb(93, 173, 226)
            Me.ColorHover_Backcolor = Color.FromArgb(174, 214, 241)

            Select Case indice
                Case 1
                    colorDef = Color.FromArgb(52, 152, 219)
                Case 2
                    colorDef = Color.FromArgb(93, 173, 226)
                Case 3
                    colorDef = Color.FromArgb(133, 193, 233)
                Case 4
                    colorDef = Color.FromArgb(174, 214, 241)
                Case 5
                    colorDef = Color.FromArgb(214, 234, 248)
                Case 6
                    colorDef = Color.FromArgb(235, 245, 251)
                Case Else
                    colorDef = Color.White
            End Select
        ElseIf Me.Colorvista = 2 Then '  ROJO
            Me.ColorDefecto_Backcolor = Color.FromArgb(231, 76, 60)
            Me.ColorHover_Backcolor = Color.FromArgb(253, 237, 236)
            Select Case indice
                Case 1
                    colorDef = Color.FromArgb(231, 76, 60)
                Case 2
                    colorDef = Color.FromArgb(236, 112, 99)
                Case 3
                    colorDef = Color.FromArgb(241, 148, 138)
                Case 4
                    colorDef = Color.FromArgb(245, 183, 177)
                Case 5
                    colorDef = Color.FromArgb(250, 219, 216)
                Case 6
                    colorDef = Color.FromArgb(253, 237, 236)
                Case Else
                    colorDef = Color.White
            End Select
        ElseIf Me.Colorvista = 3 Then ' verde
            Me.ColorDefecto_Backcolor = Color.FromArgb(22, 160, 133)
            Me.ColorHover_Backcolor = Color.FromArgb(232, 246, 243)
            Select Case indice
                Case 1
                    colorDef = Color.FromArgb(22, 160, 133)
                Case 2
                    colorDef = Color.FromArgb(69, 179, 157)
                Case 3
                    colorDef = Color.FromArgb(115, 198, 182)
                Case 4
                    colorDef = Color.FromArgb(162, 217, 206)
                Case 5
                    colorDef = Color.FromArgb(208, 236, 231)
                Case 6
                    colorDef = Color.FromArgb(232, 246, 243)
                Case Else
                    colorDef = Color.White
            End Select
        ElseIf Me.Colorvista = 4 Then
            Me.ColorDefecto_Backcolor = Color.FromArgb(241, 196, 15)
            Me.ColorHover_Backcolor = Color.FromArgb(254, 249, 231)
            Select Case indice
                Case 1
                    colorDef = Color.FromArgb(241, 196, 15)
                Case 2
                    colorDef = Color.FromArgb(244, 208, 63)
                Case 3
                    colorDef = Color.FromArgb(247, 220, 111)
                Case 4
                    colorDef = Color.FromArgb(249, 231, 159)
                Case 5
                    colorDef = Color.FromArgb(252, 243, 207)
                Case 6
                    colorDef = Color.FromArgb(254, 249, 231)
                Case Else
                    colorDef = Color.White
            End Select
        ElseIf Me.Colorvista = 5 Then
            Me.ColorDefecto_Backcolor = Color.FromArgb(211, 84, 0)
            Me.ColorHover_Backcolor = Color.FromArgb(251, 238, 230)
            Select Case indice
                Case 1
                    colorDef = Color.FromArgb(211, 84, 0)
                Case 2
                    colorDef = Color.FromArgb(220, 118, 51)
                Case 3
                    colorDef = Color.FromArgb(229, 152, 102)
                Case 4
                    colorDef = Color.FromArgb(237, 187, 153)
                Case 5
                    colorDef = Color.FromArgb(246, 221, 204)
                Case 6
                    colorDef = Color.FromArgb(251, 238, 230)
                Case Else
                    colorDef = Color.White
            End Select
        ElseIf Me.Colorvista = 6 Then
            Me.ColorDefecto_Backcolor = Color.FromArgb(149, 165, 166)
            Me.ColorHover_Backcolor = Color.FromArgb(244, 246, 246)
            Select Case indice
                Case 1
                    colorDef = Color.FromArgb(149, 165, 166)
                Case 2
                    colorDef = Color.FromArgb(170, 183, 184)
                Case 3
                    colorDef = Color.FromArgb(191, 201, 202)
                Case 4
                    colorDef = Color.FromArgb(213, 219, 219)
                Case 5
                    colorDef = Color.FromArgb(234, 237, 237)
                Case 6
                    colorDef = Color.FromArgb(244, 246, 246)
                Case Else
                    colorDef = Color.White
            End Select
        End If
        ' When Colorvista is not 1 to 6, no branch runs and the initial White is returned.
        Return colorDef
    End Function
#Region "GRID DETALLES"
    ''' <summary>
    ''' Handler for a dispatch tile; it opens the not-served view. Pending units go to grid_Detalles
    ''' (filter 2) and served units go to grid_detalles_hechos (filter 3), both for the sale and
    ''' dispatch carried in e.Valor.
    ''' </summary>
    Private Sub CD_btnEnvio_Click(sender As Object, e As PanelTactil2017.ObjetoPanel)

        ' Tiles without a payload do nothing, so the labels and grids keep showing the previous
        ' order.
        If e.Valor Is Nothing Then Exit Sub

        Dim oC As ids_EnvioFactura = DirectCast(e.Valor, ids_EnvioFactura)
        Valor = oC.idVenta
        lblNumPedido.Text = Traducir.traducir(6008) & Valor
        valorEnvio = oC.idEnvio
        lblNomMesa.Text = oC.NomMesa
        lblMinutos.Text = oC.Minutos
        ' Runs one query for the sale and, when the sale has a room code, a second one for the
        ' room name.
        lblSalon.Text = ObtenerSalonPedido(Valor)


        btnVerTodo.BackColor = gestionColoresv.ObtenercolorFondoBoton
        ' Only the not-served button gets the focus colour, matching the filter-2 load below.
        btnVerNoServidos.BackColor = gestionColoresv.ObtenerColor_Foco
        btnVerServidos.BackColor = gestionColoresv.ObtenercolorFondoBoton
        Me.PanelGrid.Visible = True
        ' Both grids are emptied before loading, because the loaders only append rows. Without
        ' this, units of the previous order would stay mixed in.
        While grid_Detalles.Rows.Count > 0
            grid_Detalles.Rows.RemoveAt(0)
        End While

        While grid_detalles_hechos.Rows.Count > 0
            grid_detalles_hechos.Rows.RemoveAt(0)
        End While


        ObtenerDatosDetalle(Valor, grid_Detalles, valorEnvio, 2)
        ' The served grid uses its own loader, which writes to differently named columns and also
        ' fills where each unit was served from.
        ObtenerDatosDetalleHechos(Valor, grid_detalles_hechos, valorEnvio, 3)

        grid_detalles_hechos.ClearSelection()
        grid_Detalles.ClearSelection()

        expandirGrid = False
    End Sub
    ''' <summary>
    ''' Looks up the room code of sale numventa and resolves it to a name. If the sale has no row or
    ''' a null code, it returns the default text and codsalon keeps the caller's value (-1 when
    ''' omitted).
    ''' </summary>
    Public Function ObtenerSalonPedido(ByVal numventa As Long, Optional ByRef codsalon As Long = -1) As String
        Dim SALON As String = Traducir.traducir(7454)
        Dim consulta As String = Traducir.traducir(7473) & numventa
        Dim dr_1 As OleDbDataReader = conexion.ConsultaBD(consulta)

        If dr_1.Read Then
            If Not IsDBNull(dr_1(Traducir.traducir(7635))) Then
                SALON = ObtenerNomSalonPedido(dr_1(Traducir.traducir(7635)))
                ' codsalon is ByRef, so callers that pass a variable receive the room code
                ' alongside the name.
                codsalon = dr_1(Traducir.traducir(7635))
            End If
        End If
        dr_1.Close()
        Return SALON
    End Function
    ''' <summary>
    ''' Codes of 0 or less skip the query and return the default text. So do missing rows and null
    ''' name columns.
    ''' </summary>
    Public Function ObtenerNomSalonPedido(ByVal codigo As Long) As String
        Dim NomSalon As String = Traducir.traducir(7454)
        If codigo > 0 Then

            Dim sql = Traducir.traducir(7656) & codigo
            Dim dr As OleDbDataReader = conexion.ConsultaBD(sql)
            If dr.Read Then
                NomSalon = IIf(IsDBNull(dr(Traducir.traducir(3075))), Traducir.traducir(7454), dr(Traducir.traducir(3075)))
            End If

            dr.Close()

        End If
        Return NomSalon
    End Function
    ''' <summary>
    ''' Handler for a double tap: it marks the "all" button and reloads grid_Detalles with filter 1,
    ''' one row per unit whether served or not. grid_detalles_hechos is left as it was.
    ''' </summary>
    Private Sub CD_btnDetallesDoble_Click(sender As Object, e As PanelTactil2017.ObjetoPanel)


        If e.Valor Is Nothing Then Exit Sub

        Dim oC As ids_EnvioFactura = DirectCast(e.Valor, ids_EnvioFactura)
        Valor = oC.idVenta
        lblNumPedido.Text = Traducir.traducir(6008) & Valor
        valorEnvio = oC.idEnvio


        btnVerTodo.BackColor = gestionColoresv.ObtenerColor_Foco
        btnVerNoServidos.BackColor = gestionColoresv.ObtenercolorFondoBoton
        btnVerServidos.BackColor = gestionColoresv.ObtenercolorFondoBoton
        Me.PanelGrid.Visible = True
        While grid_Detalles.Rows.Count > 0
            grid_Detalles.Rows.RemoveAt(0)
        End While
        ObtenerDatosDetalle(Valor, grid_Detalles, valorEnvio)
        grid_Detalles.ClearSelection()
        expandirGrid = False

    End Sub

    ''' <summary>
    ''' Binds the whole query result as the grid's DataSource in one step, unlike the loaders below,
    ''' which add rows one by one.
    ''' </summary>
    Public Sub cargarGridDetalles(ByVal numVenta As Long)

        Dim consulta As String
        consulta = Traducir.traducir(7737) & numVenta
        grid_Detalles.DataSource = conexion.ConsultaBD_DataTable(consulta)

    End Sub

    Private Sub bt_salir_salones_Click(sender As Object, e As EventArgs) Handles bt_salir_salones.Click

        frmPrincipal.formActivo = Nothing
        Me.Close()

    End Sub
    ''' <summary>
    ''' Appends one row per unit of each dispatch line of NumVenta/idEnvio. Filter 1 adds every
    ''' unit, filter 2 only unserved units, and filter 3 adds nothing. Sales numbers of 0 or less
    ''' skip the query entirely.
    ''' </summary>
    Public Sub ObtenerDatosDetalle(ByVal NumVenta As Long, ByVal grid As DataGridView, ByVal idEnvio As Long, Optional ByVal filtro As Integer = 1)
        If NumVenta > 0 Then

            Dim consultaDetalleV As String
            consultaDetalleV = Traducir.traducir(7883) & NumVenta & Traducir.traducir(7176) & idEnvio & Traducir.traducir(7992)
            Dim dr1 As OleDbDataReader = conexion.ConsultaBD(consultaDetalleV)
            While dr1.Read
                ' Lines with a null quantity or a null in either key column are skipped whole;
                ' since And does not short-circuit, all three checks always run.
                If Not IsDBNull(dr1(Traducir.traducir(8035))) And Not IsDBNull(dr1(Traducir.traducir(8052))) And Not IsDBNull(dr1(Traducir.traducir(8075))) Then
                    Dim CantidadProducto As Integer = dr1(Traducir.traducir(8035))
                    ' Each unit is checked on its own with index j. For example, quantity 3 with
                    ' unit 2 served and filter 2 gives two rows, j = 1 and j = 3. A quantity of 0
                    ' or less adds no rows.
                    For j As Integer = 1 To CantidadProducto
                        Dim estaServido_ As Boolean = estaServido(NumVenta, dr1(Traducir.traducir(8052)), j, dr1(Traducir.traducir(8075)))
                        Dim mostrarBusqueda As Boolean = False
                        If (estaServido_ = False And filtro = 2) Then
                            grid.Rows.Add()
                            mostrarBusqueda = True
                        ElseIf (estaServido_ = True And filtro = 3) Then
                            mostrarBusqueda = False
                        ElseIf filtro = 1 Then
                            grid.Rows.Add()
                            mostrarBusqueda = True
                        End If
                        ' Points at the row just added. When no row was added, nothing below uses
                        ' it, because mostrarBusqueda is False.
                        Dim nfila As Integer = grid.Rows.Count - 1
                        If mostrarBusqueda Then
                            ' Served units get the palette background on this cell; under filter 2
                            ' no served unit reaches here, so only filter 1 shows the colour.
                            If estaServido_ Then
                                grid.Rows(nfila).Cells(Traducir.traducir(8090)).Style.BackColor = ColorDefecto_Backcolor
                            End If
                            grid.Rows(nfila).Height = 40
                            grid.Rows(nfila).DefaultCellStyle.Font = New Font(Traducir.traducir(8113), 14)
                            grid.Rows(nfila).Cells(Traducir.traducir(8124)).Value = dr1(Traducir.traducir(8147))
                            grid.Rows(nfila).Cells(Traducir.traducir(8090)).Value = dr1(Traducir.traducir(8170))
                            ' The quantity cell is always 1 because each row stands for a single
                            ' unit. The unit index goes in the next cells.
                            grid.Rows(nfila).Cells(Traducir.traducir(8187)).Value = 1
                            grid.Rows(nfila).Cells(Traducir.traducir(8214)).Value = NumVenta
                            grid.Rows(nfila).Cells(Traducir.traducir(8237)).Value = j
                            grid.Rows(nfila).Cells(Traducir.traducir(8260)).Value = IIf(IsDBNull(dr1(Traducir.traducir(8260))), "", dr1(Traducir.traducir(8260)))
                            grid.Rows(nfila).Cells(Traducir.traducir(8075)).Value = dr1(Traducir.traducir(8075))
                            ' Served units show the time from horaServido, and pending units show
                            ' the order time for that dispatch.
                            If estaServido_ Then
                                grid.Rows(nfila).Cells(Traducir.traducir(8287)).Value = horaServido(NumVenta, dr1(Traducir.traducir(8147)), j, dr1(Traducir.traducir(8075)), 0)
                            Else
                                grid.Rows(nfila).Cells(Traducir.traducir(8287)).Value = Me.HoraPedido(NumVenta, dr1(Traducir.traducir(8075)))
                            End If


                            ' Loads the notes for this unit once its row exists.
                            cargarObservaciones(NumVenta, dr1(Traducir.traducir(8147)), j, dr1(Traducir.traducir(8075)))


                        End If

                    Next
                End If

            End While
            ' The reader is closed only after every line has been processed, so it stays open
            ' while the helper queries above run.
            dr1.Close()
        End If

    End Sub


    ''' <summary>
    ''' Same per-unit expansion as ObtenerDatosDetalle but for the served grid: filter 1 adds every
    ''' unit, filter 3 only served units, and filter 2 adds nothing. The query prefix and grid
    ''' column names differ, but the source fields read are the same.
    ''' </summary>
    Public Sub ObtenerDatosDetalleHechos(ByVal NumVenta As Long, ByVal grid As DataGridView, ByVal idEnvio As Long, Optional ByVal filtro As Integer = 1)
        If NumVenta > 0 Then

            Dim consultaDetalleV As String
            consultaDetalleV = Traducir.traducir(8312) & NumVenta & Traducir.traducir(7176) & idEnvio & Traducir.traducir(7992)
            Dim dr1 As OleDbDataReader = conexion.ConsultaBD(consultaDetalleV)
            While dr1.Read
                If Not IsDBNull(dr1(Traducir.traducir(8035))) And Not IsDBNull(dr1(Traducir.traducir(8052))) And Not IsDBNull(dr1(Traducir.traducir(8075))) Then
                    Dim CantidadProducto As Integer = dr1(Traducir.traducir(8035))
                    For j As Integer = 1 To CantidadProducto
                        Dim estaServido_ As Boolean = estaServido(NumVenta, dr1(Traducir.traducir(8052)), j, dr1(Traducir.traducir(8075)))
                        Dim mostrarBusqueda As Boolean = False
                        If (estaServido_ = False And filtro = 2) Then
                            mostrarBusqueda = False
                        ElseIf (estaServido_ = True And filtro = 3) Then
                            grid.Rows.Add()
                            mostrarBusqueda = True
                        ElseIf filtro = 1 Then
                            grid.Rows.Add()
                            mostrarBusqueda = True
                        End If
                        Dim nfila As Integer = grid.Rows.Count - 1
                        If mostrarBusqueda Then
                            If estaServido_ Then
                                grid.Rows(nfila).Cells(Traducir.traducir(8458)).Style.BackColor = ColorDefecto_Backcolor
                            End If
                            grid.Rows(nfila).Height = 40
                            grid.Rows(nfila).DefaultCellStyle.Font = New Font(Traducir.traducir(8113), 14)
                            grid.Rows(nfila).Cells(Traducir.traducir(8485)).Value = dr1(Traducir.traducir(8147))
                            grid.Rows(nfila).Cells(Traducir.traducir(8458)).Value = dr1(Traducir.traducir(8170))
                            grid.Rows(nfila).Cells(Traducir.traducir(8512)).Value = 1
                            grid.Rows(nfila).Cells(Traducir.traducir(8543)).Value = NumVenta
                            grid.Rows(nfila).Cells(Traducir.traducir(8570)).Value = j
                            grid.Rows(nfila).Cells(Traducir.traducir(8597)).Value = IIf(IsDBNull(dr1(Traducir.traducir(8260))), "", dr1(Traducir.traducir(8260)))
                            grid.Rows(nfila).Cells(Traducir.traducir(8628)).Value = dr1(Traducir.traducir(8075))
                            If estaServido_ Then
                                ' Starts at 0 and is passed to horaServido. The check below shows
                                ' the second text only when it comes back as 1, and the first text
                                ' otherwise.
                                Dim servidoDesdeCentro As Integer = 0
                                grid.Rows(nfila).Cells(Traducir.traducir(8647)).Value = horaServido(NumVenta, dr1(Traducir.traducir(8147)), j, dr1(Traducir.traducir(8075)), servidoDesdeCentro)
                                If servidoDesdeCentro = 1 Then
                                    grid.Rows(nfila).Cells(Traducir.traducir(8676)).Value = Traducir.traducir(8693)
                                Else
                                    grid.Rows(nfila).Cells(Traducir.traducir(8676)).Value = Traducir.traducir(8698)
                                End If
                            Else
                                grid.Rows(nfila).Cells(Traducir.traducir(8647)).Value = Me.HoraPedido(NumVenta, dr1(Traducir.traducir(8075)))
                            End If


                            ' Fills the notes for the served grid's row through its own loader,
                            ' keyed like the row: sale, product, unit index and dispatch.
                            cargarObservacionesHechos(NumVenta, dr1(Traducir.traducir(8147)), j, dr1(Traducir.traducir(8075)))


                        End If

                    Next
                End If

            End While
            ' Closed after the loop, as in ObtenerDatosDetalle.
            dr1.Close()
        End If

    End Sub

    ''' <summary>
    ''' Returns the order time for the sale and dispatch; if the query finds no row, the default
    ''' text is returned.
    ''' </summary>
    Public Function HoraPedido(ByVal numpedido As Integer, ByVal idEnvio As Long) As String
        Dim hora As String = Traducir.traducir(7454)

        Dim consulta As String = Traducir.traducir(8703) & numpedido & Traducir.traducir(8816) & idEnvio
        Dim dr As OleDbDataReader = conexion.ConsultaBD(consulta)
        If dr.Read Then
            hora = dr(Traducir.traducir(5850))
        End If
        dr.Close()
        Return hora
    End Function

#End Region

End Class
