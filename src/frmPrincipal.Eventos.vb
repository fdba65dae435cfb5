' Event handlers and database helpers for the main form's order-detail grids, timers and
' configuration panel. Clicking a line in grid_Detalles adds or removes its record in
' Detalle_Servido_Visor, then both detail grids are emptied and rebuilt through
' ObtenerDatosDetalle and ObtenerDatosDetalleHechos. Observation rows carry -1 in their row-number
' column so that click handling skips them. The configuration panel collects a zone, a colour and
' a seconds value, which are written to Configuraciones only when btnSalirConfig closes the form.
' Every lookup opens a reader through ConsultaBD and closes it before returning, with the key
' values concatenated straight into the SQL text.
Imports System.Data.OleDb
Imports PanelTactil2017

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one observation row to grid_Detalles for each Detalle_Comandas row that matches the
    ''' sale, product and send id, styled smaller than an order line and shaded with
    ''' color_observacion.
    ''' </summary>
    Public Function cargarObservaciones(ByVal numventa As Long, ByVal codProd As Long, ByVal indice As Long, ByVal idEnvio As Long)
        Dim StrObs As String = "observacion: "

        Dim observaciones As String = ""

        ' A product with several detail rows for the same sale and send produces several
        ' observation lines, one per row.
        Dim sQuery As String = "SELECT Observaciones FROM Detalle_Comandas WHERE NumVenta = " & numventa & " AND CodigoProducto = " & codProd & " AND IdEnvio_Local=" & idEnvio

        Dim DR As OleDbDataReader

        DR = ConsultaBD(sQuery)

        Do While DR.Read

            grid_Detalles.Rows.Add()

            Dim fila As Integer

            fila = grid_Detalles.Rows.Count - 1

            grid_Detalles.Rows(fila).Height = 15
            grid_Detalles.Rows(fila).DefaultCellStyle.Font = New Font("Arial", 9)
            grid_Detalles.Rows(fila).Cells(COL_OBSERVACIONES).Style.BackColor = color_observacion

            ' A stored value such as "sin sal" becomes "observacion: sin sal". A null still adds a
            ' shaded row, but its cell is left empty.
            observaciones = IIf(IsDBNull(DR.Item("Observaciones")), "", StrObs & DR.Item("Observaciones"))

            grid_Detalles.Rows(fila).Cells(COL_OBSERVACIONES).Value = observaciones

            ' The -1 marks this as an observation row, so grid_Detalles_CellClick ignores clicks
            ' on it.
            grid_Detalles.Rows(fila).Cells(COL_NumeroFila).Value = -1

        Loop

        DR.Close()

        ' Returns the text of the last row read, or "" when nothing matched.
        Return observaciones
    End Function

    ''' <summary>
    ''' Same as cargarObservaciones, but fills grid_detalles_hechos and uses that grid's own column
    ''' constants.
    ''' </summary>
    Public Function cargarObservacionesHechos(ByVal numventa As Long, ByVal codProd As Long, ByVal indice As Long, ByVal idEnvio As Long)
        Dim StrObs As String = "observacion: "

        Dim observaciones As String = ""

        Dim sQuery As String = "SELECT Observaciones FROM Detalle_Comandas WHERE NumVenta = " & numventa & " AND CodigoProducto = " & codProd & " AND IdEnvio_Local=" & idEnvio

        Dim DR As OleDbDataReader

        DR = ConsultaBD(sQuery)

        Do While DR.Read

            grid_detalles_hechos.Rows.Add()

            Dim fila As Integer

            fila = grid_detalles_hechos.Rows.Count - 1

            grid_detalles_hechos.Rows(fila).Height = 15
            grid_detalles_hechos.Rows(fila).DefaultCellStyle.Font = New Font("Arial", 9)
            grid_detalles_hechos.Rows(fila).Cells(COL_OBSERVACIONES_HECHOS).Style.BackColor = color_observacion

            observaciones = IIf(IsDBNull(DR.Item("Observaciones")), "", StrObs & DR.Item("Observaciones"))

            grid_detalles_hechos.Rows(fila).Cells(COL_OBSERVACIONES_HECHOS).Value = observaciones

            grid_detalles_hechos.Rows(fila).Cells(COL_NumeroFila_hechos).Value = -1

        Loop

        DR.Close()

        Return observaciones
    End Function

    ''' <summary>
    ''' Toggles the served state of the clicked order line: it deletes the Detalle_Servido_Visor
    ''' record if one exists and inserts one otherwise, then reloads both grids.
    ''' </summary>
    Private Sub grid_Detalles_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_Detalles.CellClick

        Dim fila As Integer = e.RowIndex

        ' Clicks on the column header arrive with RowIndex -1 and are ignored.
        If fila > -1 Then

            Dim nfila As Long = grid_Detalles.Rows(fila).Cells(COL_NumeroFila).Value

            ' Observation rows hold -1 here (set by cargarObservaciones), so only real order lines
            ' get past this check.
            If nfila > -1 Then

                Dim id_num_venta As Long = grid_Detalles.Rows(fila).Cells(COL_Id_num_venta).Value
                Dim codProd As Long = grid_Detalles.Rows(fila).Cells(COLUMNA_CODIGO_COMANDA).Value
                Dim idEnvio As Long = grid_Detalles.Rows(fila).Cells(COL_IdEnvio).Value

                ' The check, the DELETE and the insert all map codProd to NumVentaComanda, nfila
                ' to codProducto and id_num_venta to IndiceCodigo, so the toggle finds the same
                ' record it wrote.
                If estaServido(codProd, nfila, id_num_venta, idEnvio) Then

                    GrabacionBD("DELETE FROM Detalle_Servido_Visor WHERE NumVentaComanda=" & codProd & " AND codProducto=" & nfila & " AND IndiceCodigo=" & id_num_venta & " AND IdEnvio_Local=" & idEnvio)

                    grid_Detalles.Rows(fila).Cells(COL_OBSERVACIONES).Style.BackColor = System.Drawing.Color.White

                    grid_Detalles.ClearSelection()

                    ' The pending count shown in lblTotal is recalculated after each toggle, in
                    ' both branches.
                    lblTotal.Text = ObtenerNumPendientes()

                Else

                    Dim cadenaInsert As String = ""
                    cadenaInsert = "NumVentaComanda='" & codProd & "',"
                    cadenaInsert = cadenaInsert & "codProducto='" & nfila & "',"
                    cadenaInsert = cadenaInsert & "IndiceCodigo='" & id_num_venta & "',"
                    ' Time and date are stored as short strings formatted in the current culture,
                    ' not as date values.
                    cadenaInsert = cadenaInsert & "HoraServido='" & System.DateTime.Now.ToShortTimeString & "',"
                    cadenaInsert = cadenaInsert & "FechaServido='" & System.DateTime.Now.ToShortDateString & "',"
                    cadenaInsert = cadenaInsert & "IdEnvio_Local='" & idEnvio & "',"

                    Insert_BD_Local("Detalle_Servido_Visor", cadenaInsert, "", False, "")
                    grid_Detalles.Rows(fila).Cells(COL_OBSERVACIONES).Style.BackColor = color_hecho

                    grid_Detalles.ClearSelection()

                    lblTotal.Text = ObtenerNumPendientes()

                End If

                ' Both grids are cleared and refilled from the database so the line appears in the
                ' list that matches its new state. grid_Detalles is reloaded with mode 2, the same
                ' value btnVerNoServidos passes, and the hechos grid with mode 3.
                While grid_Detalles.Rows.Count > 0
                    grid_Detalles.Rows.RemoveAt(0)
                End While

                While grid_detalles_hechos.Rows.Count > 0
                    grid_detalles_hechos.Rows.RemoveAt(0)
                End While

                ObtenerDatosDetalle(Me.Valor, grid_Detalles, valorEnvio, 2)

                ObtenerDatosDetalleHechos(Me.Valor, grid_detalles_hechos, valorEnvio, 3)

                grid_Detalles.ClearSelection()
                grid_detalles_hechos.ClearSelection()

            End If

        End If

    End Sub

    ''' <summary>
    ''' True when at least one Detalle_Servido_Visor row matches all four keys. The selected columns
    ''' are never read; only the existence of a row matters.
    ''' </summary>
    Public Function estaServido(ByVal numventa As Long, ByVal codprod As Long, ByVal indice As Long, ByVal idenvio As Long) As Boolean

        Dim resul As Boolean = False

        Dim sSQL As String = "SELECT HoraServido,Impreso from Detalle_Servido_Visor where NumVentaComanda=" & numventa & _
            " AND codProducto=" & codprod & " AND IndiceCodigo=" & indice & " AND IdEnvio_Local=" & idenvio
        Dim DR As OleDbDataReader
        DR = ConsultaBD(sSQL)

        If DR.Read Then
            resul = True
        End If

        DR.Close()

        Return resul
    End Function

    ''' <summary>
    ''' Returns HoraServido from the first matching row, or "" when none matches.
    ''' </summary>
    Public Function horaServido(ByVal numventa As Long, ByVal codprod As Long, ByVal indice As Long, ByVal idenvio As Long, Optional ByRef impreso As Long = 0) As String

        Dim resul As String = ""

        Dim sSQL As String = "SELECT HoraServido,Impreso from Detalle_Servido_Visor where NumVentaComanda=" & numventa & _
            " AND codProducto=" & codprod & " AND IndiceCodigo=" & indice & " AND IdEnvio_Local=" & idenvio
        Dim DR As OleDbDataReader
        DR = ConsultaBD(sSQL)

        If DR.Read Then
            resul = DR("HoraServido")
            ' A null Impreso becomes 0. When no row matches, the caller's impreso variable is left
            ' unchanged.
            impreso = IIf(IsDBNull(DR("impreso")), 0, DR("impreso"))
        End If

        DR.Close()

        Return resul

    End Function

    ''' <summary>
    ''' The three view buttons share one pattern: highlight the pressed button, reset the other two,
    ''' clear grid_Detalles and reload it with mode 1 (all), 2 (this button's neighbour, not served)
    ''' or 3 (served).
    ''' </summary>
    Private Sub btnVerTodo_Click(sender As Object, e As EventArgs) Handles btnVerTodo.Click

        btnVerTodo.BackColor = ObtenerColor_Foco()
        Me.btnVerNoServidos.BackColor = ObtenercolorFondoBoton()
        Me.btnVerServidos.BackColor = ObtenercolorFondoBoton()

        While grid_Detalles.Rows.Count > 0
            grid_Detalles.Rows.RemoveAt(0)
        End While

        ObtenerDatosDetalle(Me.Valor, grid_Detalles, valorEnvio, 1)
        grid_Detalles.ClearSelection()

    End Sub

    Private Sub btnVerNoServidos_Click(sender As Object, e As EventArgs) Handles btnVerNoServidos.Click

        btnVerTodo.BackColor = ObtenercolorFondoBoton()
        Me.btnVerNoServidos.BackColor = ObtenerColor_Foco()
        Me.btnVerServidos.BackColor = ObtenercolorFondoBoton()

        While grid_Detalles.Rows.Count > 0
            grid_Detalles.Rows.RemoveAt(0)
        End While

        ObtenerDatosDetalle(Me.Valor, grid_Detalles, valorEnvio, 2)
        grid_Detalles.ClearSelection()

    End Sub

    Private Sub btnVerServidos_Click(sender As Object, e As EventArgs) Handles btnVerServidos.Click

        btnVerTodo.BackColor = ObtenercolorFondoBoton()
        Me.btnVerNoServidos.BackColor = ObtenercolorFondoBoton()
        Me.btnVerServidos.BackColor = ObtenerColor_Foco()

        While grid_Detalles.Rows.Count > 0
            grid_Detalles.Rows.RemoveAt(0)
        End While

        ObtenerDatosDetalle(Me.Valor, grid_Detalles, valorEnvio, 3)
        grid_Detalles.ClearSelection()

    End Sub

    ''' <summary>
    ''' Looks up a table name by code. Returns "" both for an unknown code and for a null name.
    ''' </summary>
    Public Function numMesaXCodigo(ByVal codMesa As Long) As String

        Dim resul As String = ""

        Dim sSQL As String = "SELECT NombreMesa from TPV_Mesas where CodigoMesa=" & codMesa

        Dim DR As OleDbDataReader

        DR = ConsultaBD(sSQL)

        If DR.Read Then
            resul = IIf(IsDBNull(DR.Item("NombreMesa")), "", DR.Item("NombreMesa"))
        End If

        DR.Close()

        Return resul

    End Function

    ''' <summary>
    ''' Same lookup pattern as numMesaXCodigo, applied to TPV_Salones.
    ''' </summary>
    Public Function nomSalonXCodigo(ByVal codSalon As Long) As String

        Dim resul As String = ""

        Dim sSQL As String = "SELECT NombreSalon from TPV_Salones where CodigoSalon=" & codSalon

        Dim DR As OleDbDataReader

        DR = ConsultaBD(sSQL)

        If DR.Read Then
            resul = IIf(IsDBNull(DR.Item("NombreSalon")), "", DR.Item("NombreSalon"))
        End If

        DR.Close()

        Return resul

    End Function

    ''' <summary>
    ''' Each tick lowers val_segundos_actualizacion by one and shows it. At zero it empties both
    ''' sale panels and the detail grid, then returns to the start screen. Resetting the counter is
    ''' left to code outside this handler; while it stays at zero, every tick takes the refresh
    ''' branch.
    ''' </summary>
    Private Sub tmrActualizar_Tick(sender As Object, e As EventArgs) Handles tmrActualizar.Tick
        If val_segundos_actualizacion > 0 Then
            val_segundos_actualizacion -= 1
            lblSegActualizacion.Text = val_segundos_actualizacion
        Else
            Dim listaVacia As New List(Of Object)
            panelVentasActivas.MostrarLista(listaVacia)
            PanelSinVentas.MostrarLista(listaVacia)
            While grid_Detalles.Rows.Count > 0
                grid_Detalles.Rows.RemoveAt(0)
            End While

            ' Call_Audio is raised before PantallaInicial runs, so the start-screen load sees it
            ' set.
            Call_Audio = True

            PantallaInicial()
        End If
    End Sub

    Private Sub tmrHora_Tick(sender As Object, e As EventArgs) Handles tmrHora.Tick
        ' The time alone, as the label's design (00:00:00) has room for beside the countdown.
        lblHora.Text = String.Format("{0:HH:mm:ss}", Date.Now)
    End Sub

    Private Sub btnConfiguracion_Click(sender As Object, e As EventArgs) Handles btnConfiguracion.Click

        ' The configuration panel takes the exact position and size of panelVentasActivas so it
        ' covers it.
        PanelConfig.Location = panelVentasActivas.Location
        PanelConfig.Size = panelVentasActivas.Size
        PanelConfig.Visible = True
        btnConfiguracion.Visible = False
        bt_salir_salones.Visible = False
        Me.btnSalirConfig.Visible = True
        Button3.Visible = True

        cargarTactilZonas()

    End Sub

    ''' <summary>
    ''' Builds one white touch button per zone found in both Zonas and TPV_Zonas and shows them in
    ''' PanelTactilZonas. Each button's value is the zone code.
    ''' </summary>
    Private Sub cargarTactilZonas()
        Dim lista As New List(Of Object)

        ' DISTINCT applies to the whole code-and-name pair, so a code repeated in Zonas appears
        ' only once as long as it has one name.
        Dim sQuery As String = "SELECT DISTINCT(Zonas.CodZona), TPV_Zonas.NombreZona FROM Zonas, TPV_Zonas WHERE Zonas.CodZona = TPV_Zonas.CodigoZona"

        Dim DR As OleDbDataReader

        DR = ConsultaBD(sSQL:=sQuery)

        Dim objPanel_zona As PanelTactil2017.ObjetoPanel

        Dim colorFondo As System.Drawing.Color

        While DR.Read

            colorFondo = System.Drawing.Color.White

            objPanel_zona = New ObjetoPanel(DR.Item("CodZona"), DR.Item("NombreZona"), "", fuente_primaria, color_fuente_primaria, colorFondo, fuente_primaria, "", False, 9, FontStyle.Regular, False, False)

            ' Every button gets clickZona, so pressing any zone updates ValorZona, which
            ' btnSalirConfig later saves.
            AddHandler objPanel_zona.ClickBoton, AddressOf Me.clickZona

            lista.Add(objPanel_zona)
        End While

        DR.Close()

        PanelTactilZonas.MostrarLista(lista)
    End Sub

    ''' <summary>
    ''' Records the chosen zone code and shows its name. Nothing is saved until btnSalirConfig is
    ''' pressed.
    ''' </summary>
    Private Sub clickZona(sender As Object, obj As PanelTactil2017.ObjetoPanel)
        ValorZona = obj.Valor

        Me.lblNomZona.Text = obtenerNomZonaXCodigo(ValorZona)

    End Sub

    ''' <summary>
    ''' Returns "" for an unknown zone code or a null name.
    ''' </summary>
    Public Function obtenerNomZonaXCodigo(ByVal codzona As Long) As String

        Dim resul As String = ""
        Dim DR As OleDbDataReader

        DR = ConsultaBD("SELECT NombreZona from TPV_Zonas where CodigoZona=" & codzona)

        If DR.Read Then
            If Not (IsDBNull(DR.Item("NombreZona"))) Then
                resul = DR.Item("NombreZona")
            End If
        End If

        DR.Close()

        Return resul

    End Function

    ''' <summary>
    ''' Writes the panel's settings to the Configuraciones row identified by IdConfiguraciones, then
    ''' closes the whole form rather than just the panel.
    ''' </summary>
    Private Sub btnSalirConfig_Click(sender As Object, e As EventArgs) Handles btnSalirConfig.Click

        Dim sSQL As String = ""

        ' ToArgb gives the colour as a signed 32-bit integer. For example, opaque white is stored
        ' as -1.
        sSQL = "Config_Visor='" & SEL_COLOR.ToArgb & "',"
        sSQL = sSQL & "Config_Zonas='" & ValorZona & "',"
        ' The saved seconds value is the label text, which SelectorSeg_Scroll keeps in step with
        ' the slider.
        sSQL = sSQL & "Config_Segundos='" & Me.lblSegundos.Text & "',"
        sSQL = sSQL & "Config_TPV_Ordenado_Fecha='" & Me.BtnOnOffTotal.Valor & "',"
        sSQL = sSQL & "Config_TPV_Ordenado_Fecha_pwd='" & Me.BtnOnOffPwd.Valor & "',"

        ' Only the row whose ID_Config equals IdConfiguraciones is updated.
        Update_BD_Local("Configuraciones", sSQL, "", False, "WHERE ID_Config=" & IdConfiguraciones & "", False, "", "", "", -1)

        PanelConfig.Visible = False

        Me.Close()

    End Sub

    ''' <summary>
    ''' One handler serves all six colour buttons. The clicked button's BackColor becomes SEL_COLOR,
    ''' which is kept only in memory until btnSalirConfig stores it.
    ''' </summary>
    Private Sub btnColor_Click(sender As Object, e As EventArgs) Handles btnColor6.Click, btnColor5.Click, btnColor4.Click, btnColor3.Click, btnColor2.Click, btnColor1.Click

        SEL_COLOR = sender.BackColor

    End Sub

    ''' <summary>
    ''' Mirrors the slider value into lblSegundos, the field that is actually saved.
    ''' </summary>
    Private Sub SelectorSeg_Scroll(sender As Object, e As EventArgs) Handles SelectorSeg.Scroll
        lblSegundos.Text = SelectorSeg.Value
    End Sub

    ''' <summary>
    ''' Shows the active-sales panel together with PanelPlatosHechos and highlights this button with
    ''' color_hecho.
    ''' </summary>
    Private Sub btnMostrarSinServir_Click(sender As Object, e As EventArgs) Handles btnMostrarSinServir.Click
        PanelSinVentas.Visible = False
        panelVentasActivas.Visible = True
        Me.btnMostrarSinServir.BackColor = color_hecho
        Me.btnPedidosServidos.BackColor = System.Drawing.Color.White

        PanelPlatosHechos.Visible = True

    End Sub

    Private Sub btnPedidosServidos_Click(sender As Object, e As EventArgs) Handles btnPedidosServidos.Click

        ' PanelSinVentas is moved over panelVentasActivas' bounds before the two swap visibility,
        ' and PanelPlatosHechos is hidden in this view.
        PanelSinVentas.Location = panelVentasActivas.Location
        PanelSinVentas.Size = panelVentasActivas.Size
        panelVentasActivas.Visible = False
        PanelSinVentas.Visible = True
        Me.btnMostrarSinServir.BackColor = System.Drawing.Color.White
        Me.btnPedidosServidos.BackColor = color_hecho
        Me.lblNoTienePendientes.Visible = False

        PanelPlatosHechos.Visible = False

    End Sub

    Private Sub btnUtilizarVisor_CambiaValor() Handles btnUtilizarVisor.CambiaValor
        If btnUtilizarVisor.Valor Then
            ' With no WHERE clause, every row of Configuraciones is set.
            GrabacionBD("UPDATE Configuraciones SET Visor_Cocina='True'")

            ' A new Visores_Cocina row is inserted each time the switch is turned on, while
            ' turning it off only updates Configuraciones.
            GrabacionBD("INSERT INTO Visores_Cocina(IdEnvio_Local) VALUES('True')")

        Else
            GrabacionBD("UPDATE Configuraciones SET Visor_Cocina='False'")
        End If
    End Sub

    ''' <summary>
    ''' Leaves the configuration panel without writing any setting, unlike btnSalirConfig, and keeps
    ''' the form open.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        PanelConfig.Visible = False
        btnConfiguracion.Visible = True
        bt_salir_salones.Visible = True
    End Sub

    ''' <summary>
    ''' It has no Handles clause, so it runs only if it is attached to FormClosing elsewhere. When
    ''' it runs, it clears frmInstance.
    ''' </summary>
    Private Sub form_cerrar(sender As Object, e As FormClosingEventArgs)

        frmInstance = Nothing

    End Sub

End Class
