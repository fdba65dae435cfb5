' Sends a table's kitchen order lines to a configured printer and keeps their state in the local
' cabecera_pedido table. Clicking a row in the sent-lines grid does one of two things: on the
' Estado column it flips the state, and on any other column it inserts or deletes the row's record
' and reloads both grids. The kitchen button prints only when some row is Procesado.
' imprimirEnvioCocina looks up the zone 5 printer and the zone 2 cut sequence, then prints either
' raw text built by CadenaTextoCocina or pages drawn by ImprimirMesasCocina. Both printing paths
' mark each printed row Enviado and set cerrado='S' on its record while the output is built.
Imports UtilidadesNet
Imports PanelTactil2017

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Database connection used for every query, insert, update and delete in this file.
    ''' </summary>
    Dim bd As ConexionNet
    ''' <summary>
    ''' Background given to the Articulo cell when the row's record is inserted; white is restored
    ''' when it is deleted.
    ''' </summary>
    Dim ColorReg As System.Drawing.Color
    ''' <summary>
    ''' Concatenated unquoted into the printer queries, so it must hold a numeric literal.
    ''' </summary>
    Dim Revision As String
    ''' <summary>
    ''' Set by imprimirEnvioCocina and read by the PrintPage handler, so it must be filled before
    ''' Print is called.
    ''' </summary>
    Dim secCorteBarra As String
    ''' <summary>
    ''' Printer route found for zone 5; an empty value means nothing is printed.
    ''' </summary>
    Dim Impresora As String

    ''' <summary>
    ''' Family used for every font that ImprimirMesasCocina creates.
    ''' </summary>
    Private pdFontFamilyName As String
    ''' <summary>
    ''' Both sizes are reassigned, to 12 and 9, at the start of every page.
    ''' </summary>
    Private pdFontSize As Single
    Private pdFontSize1 As Single

    ''' <summary>
    ''' Header clicks (row -1) and rows whose Opcion is -1 are ignored. The Secuencia, Opcion,
    ''' IdPedido and Servido cells together select the row's cabecera_pedido record.
    ''' </summary>
    Private Sub grid_detalles_hechos_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grid_detalles_hechos.CellClick

        Dim fila As Integer = e.RowIndex

        If fila > -1 Then

            ' Clicking the Estado column only flips the displayed state; this branch writes
            ' nothing to the database.
            If e.ColumnIndex = grid_detalles_hechos.Rows(fila).Cells("Estado").ColumnIndex Then

                Dim opcion As Long = grid_detalles_hechos.Rows(fila).Cells("Opcion").Value

                If opcion > -1 Then

                    Dim idPedido As Long = grid_detalles_hechos.Rows(fila).Cells("IdPedido").Value
                    Dim secuencia As Long = grid_detalles_hechos.Rows(fila).Cells("Secuencia").Value
                    Dim servido As Long = grid_detalles_hechos.Rows(fila).Cells("Servido").Value

                    ' Any value other than Enviado, including an empty cell, becomes Enviado.
                    If grid_detalles_hechos.Rows(fila).Cells("Estado").Value = "Enviado" Then
                        grid_detalles_hechos.Rows(fila).Cells("Estado").Value = "Procesado"
                    Else
                        grid_detalles_hechos.Rows(fila).Cells("Estado").Value = "Enviado"
                    End If

                End If

            Else

                Dim opcion As Long = grid_detalles_hechos.Rows(fila).Cells("Opcion").Value

                If opcion > -1 Then

                    Dim idPedido As Long = grid_detalles_hechos.Rows(fila).Cells("IdPedido").Value
                    Dim secuencia As Long = grid_detalles_hechos.Rows(fila).Cells("Secuencia").Value
                    Dim servido As Long = grid_detalles_hechos.Rows(fila).Cells("Servido").Value

                    ' Any other column toggles the record: if estaServido reports a match it is
                    ' deleted, otherwise one is inserted with the current time and date.
                    If estaServido(secuencia, opcion, idPedido, servido) Then

                        bd.GrabacionBD("delete from cabecera_pedido where id_funcpuestoorig = " & secuencia & " and id_pedido_funcpuesto = " & opcion & " and id_funcpuestodest = " & idPedido & " and id_pedido_funcpuestodest = " & servido)

                        grid_detalles_hechos.Rows(fila).Cells("Articulo").Style.BackColor = Color.White
                        grid_detalles_hechos.ClearSelection()

                    Else

                        ' Built as a list of column = value pairs for Insert_BD_Local, with the
                        ' numeric keys unquoted and the time and date as short strings in the
                        ' current culture.
                        Dim valores As String = ""
                        valores = "id_funcpuestoorig = " & secuencia & ", "
                        valores = valores & "id_pedido_funcpuesto = " & opcion & ", "
                        valores = valores & "id_funcpuestodest = " & idPedido & ", "
                        valores = valores & "hora = " & DateTime.Now.ToShortTimeString() & ", "
                        valores = valores & "fecha = " & DateTime.Now.ToShortDateString() & ", "
                        valores = valores & "id_pedido_funcpuestodest = " & servido & ", "

                        bd.Insert_BD_Local("cabecera_pedido", valores, "", False, "")

                        grid_detalles_hechos.Rows(fila).Cells("Articulo").Style.BackColor = ColorReg
                        grid_detalles_hechos.ClearSelection()
                        grid_detalles_hechos.Text = obtenerResumen()

                    End If

                    ' Both grids are emptied and refilled from the database so every row shows the
                    ' new state. The clicked row index no longer refers to the same row after
                    ' this.
                    While grid_Detalles.Rows.Count > 0
                        grid_Detalles.Rows.RemoveAt(0)
                    End While

                    While grid_detalles_hechos.Rows.Count > 0
                        grid_detalles_hechos.Rows.RemoveAt(0)
                    End While

                    ' Both grids are reloaded with the same Valor and valorEnvio and differ only
                    ' in the last argument.
                    ObtenerDatosDetalle(Valor, grid_Detalles, valorEnvio, 2)
                    ObtenerDatosDetalleHechos(Valor, grid_detalles_hechos, valorEnvio, 3)

                    grid_Detalles.ClearSelection()
                    grid_detalles_hechos.ClearSelection()

                End If

            End If

        End If

    End Sub

    ' Impresion
    Sub bt_enviarcocina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_enviarcocina.Click

        ' A second click after every row has become Enviado prints nothing.
        If (grid_detalles_hechos.Rows.Count > 0) Then

            Dim hayPendientesServir As Boolean = False

            For Each fila_detalle As DataGridViewRow In grid_detalles_hechos.Rows

                If fila_detalle.Cells("Estado").Value = "Procesado" Then

                    hayPendientesServir = True

                    Exit For

                End If

            Next

            If hayPendientesServir Then

                imprimirEnvioCocina()

            End If

        End If

    End Sub


    ''' <summary>
    ''' Returns cortar_ticket from the first printer row for the zone and revision, or "" when no
    ''' row matches or the column is null.
    ''' </summary>
    Function obtenerSecuenciaCorte(zona As Long) As String

        Dim consulta As String = "select ruta, alfanumerico, numcaracteres, cortar_ticket from impresoras where zona = " & zona & " and rev = " & Revision & ";"

        Dim rs As OleDb.OleDbDataReader = bd.ConsultaBD(consulta)

        obtenerSecuenciaCorte = ""

        If (rs.Read()) Then

            obtenerSecuenciaCorte = IIf(IsDBNull(rs("cortar_ticket")), "", rs("cortar_ticket"))

        End If

        rs.Close()

    End Function
    ''' <summary>
    ''' Returns 1 when the route's modoimpresora is "texto" in any letter case. Any other value
    ''' gives 2, and so do a missing row and a null column. Single quotes in the route are doubled
    ''' so the name fits inside the SQL literal.
    ''' </summary>
    Function ObtenerModoImpresion(nombre As String) As Integer
        ' Modos:
        '1.- TEXTO
        Const Texto = 1
        '2.- No impresora + XML
        Const Xml = 2

        Dim modoImp As Integer = Xml ' XML por defecto.

        Dim ModoImpre As String = "xml"
        ' Because of the join on rev, a printer row counts only when rutas has an entry for the
        ' same revision.
        Dim consulta As String = "select modoimpresora from impresoras i, rutas r  where  i.ruta = " & vbCrLf &
                                 "'" & Replace(nombre, "'", "''") & "' and i.rev = r.rev and i.rev = " & Revision & ";"

        Dim rs As OleDb.OleDbDataReader = bd.ConsultaBD(consulta)
        If (rs.Read()) Then
            ModoImpre = IIf(IsDBNull(rs.Item("modoimpresora")), "xml", rs.Item("modoimpresora"))
        End If

        rs.Close()

        If (LCase(ModoImpre) = "texto") Then
            modoImp = Texto
        End If

        Return modoImp

    End Function

    ''' <summary>
    ''' The printer is queried again on every call, so configuration changes apply to the next
    ''' print. The returned value is always "".
    ''' </summary>
    Function imprimirEnvioCocina() As String

        Dim respuesta As String = ""

        ' Zone 5 supplies the kitchen printer and also fills FuenteImpCocina and
        ' numCaracteres_ImpCocina through the ByRef arguments.
        Impresora = obtenerImpresora(bd, 5, FuenteImpCocina, numCaracteres_ImpCocina)
        ' The cut sequence comes from the zone 2 row, not from the zone 5 printer.
        secCorteBarra = obtenerSecuenciaCorte(2)

        Dim modoImpresora As Integer = ObtenerModoImpresion(Impresora)

        ' Si se ha configurado una impresora, impresión física
        If (Impresora.Length > 0) Then

            Dim ImpresionMesaRealizada As Boolean
            ImpresionMesaRealizada = True

            If (ImpresionMesaRealizada) Then

                ' In text mode, rows are marked and closed while the string is built. cortarImpre
                ' then sends that string together with the cut sequence.
                If (modoImpresora = 1) Then

                    Dim textoPdf As String = CadenaTextoCocina()
                    ' The string always contains the two header line breaks, so this check passes
                    ' even when no row was Procesado.
                    If (textoPdf.Length > 0) Then

                        textoPdf = textoPdf & vbCrLf

                        cortarImpre(textoPdf, Impresora, secCorteBarra, False, -1, Nothing, 0)

                    End If

                Else

                    ' In drawn mode, routes containing pdfcreator in any letter case are skipped,
                    ' so their rows stay Procesado.
                    If Not LCase(Impresora).Contains("pdfcreator") Then

                        Dim pdClase As New Printing.PrintDocument

                        pdClase.PrinterSettings.PrinterName = Impresora
                        ' StandardPrintController prints without showing the progress dialog.
                        pdClase.PrintController = New Printing.StandardPrintController

                        Dim origenPapel As Printing.PaperSource = New Printing.PaperSource
                        origenPapel.SourceName = "Standar-Canon"
                        origenPapel.RawKind = 276

                        pdClase.DefaultPageSettings.PaperSource = origenPapel

                        ' ImprimirMesasCocina draws each page and changes row states. Print
                        ' returns after all pages, so the cut below follows the whole document.
                        AddHandler pdClase.PrintPage, AddressOf ImprimirMesasCocina
                        pdClase.Print()

                        ' Cortar el ticket, si se ha configurado marca de corte, habiendo hecho la impresión de barra.
                        If (secCorteBarra.Length > 0) Then
                            ' The cut is sent only when a sequence is configured.
                            CortarTicket(Impresora, secCorteBarra, "")
                        End If

                    End If

                End If

            End If

        Else


        End If

        Return respuesta

    End Function

    ' Gestión del evento PrintPage para dibujar el documento

    Private Sub ImprimirMesasCocina(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' Draws one page: table name and time, then the salon, then each Procesado article,
        ' marking and closing each one as it goes. PrintDocument raises this event again while
        ' HasMorePages is True.
        Dim x As Single = 0
        Dim y As Single = 0

        Dim texto As String = ""
        Dim altoLinea As Integer

        ' Tipo Letra
        pdFontSize = 12
        pdFontSize1 = 9

        Dim pdFont As New Font(pdFontFamilyName, pdFontSize)
        Dim pdFont1 As New Font(pdFontFamilyName, pdFontSize1)
        Dim pdFontBold As New Font(pdFontFamilyName, pdFontSize, FontStyle.Bold)
        Dim pdFontBold1 As New Font(pdFontFamilyName, pdFontSize1, FontStyle.Bold)
        Dim pdFontBold2 As New Font(pdFontFamilyName, 10, FontStyle.Bold)


        Dim pdFormat As New StringFormat
        pdFormat.Alignment = StringAlignment.Center

        altoLinea = 10

        ' With pdFontSize1 fixed at 9 above, this chain always yields a line height of 14.
        If pdFontSize1 <= 7 Then
            altoLinea = 10
        ElseIf pdFontSize1 > 7 And pdFontSize1 <= 8 Then
            altoLinea = 12
        ElseIf pdFontSize1 > 8 And pdFontSize1 <= 9 Then
            altoLinea = 14
        ElseIf pdFontSize1 > 9 Then
            altoLinea = 15
        End If


        ' Lowers the shared numCaracteres_ImpCocina by one for Lucida Console and by three for any
        ' other family. This happens on every page event.
        If pdFontFamilyName = "Lucida Console" Then
            numCaracteres_ImpCocina = numCaracteres_ImpCocina - 1
        Else
            numCaracteres_ImpCocina = numCaracteres_ImpCocina - 3
        End If

        Dim hora_servido As String

        hora_servido = DateTime.Now.ToString("HH:mm:ss")
        texto = lblNomMesa.Text & "   " & hora_servido

        ' Imprimir cabecera mesa comanda.
        e.Graphics.DrawString(texto, pdFontBold, Brushes.Black, x, y)


        ' With a line height of 14, the header sits at y=0 and the salon at 14, and y reaches 42
        ' before the first article.
        y = altoLinea

        ' Salón
        texto = lblSalon.Text
        e.Graphics.DrawString(texto, pdFontBold2, Brushes.Black, x, y)

        y = y + altoLinea

        y = y + altoLinea

        For Each fila_detalle_hechos As DataGridViewRow In grid_detalles_hechos.Rows

            ' Rows are set to Enviado and their order closed while the page is drawn, not after
            ' the printer confirms. A line that would pass the page's bottom goes, with the rest
            ' still Procesado, on the next page.
            If fila_detalle_hechos.Cells("Estado").Value = "Procesado" Then

                ' Space for two lines is reserved before drawing. For example, with a bottom
                ' margin of 1000 and y=980, 980+28=1008 is greater than 1000, so the page ends
                ' here.
                If y + 2 * altoLinea > e.MarginBounds.Bottom Then
                    e.HasMorePages = True
                    Exit For
                End If

                ' y is advanced before drawing, so the first article lands at 42+14=56.
                texto = fila_detalle_hechos.Cells("Articulo").Value

                ' Pasamos a Emitido
                y = y + altoLinea

                e.Graphics.DrawString(texto, pdFontBold1, Brushes.Black, x, y)


                fila_detalle_hechos.Cells("Estado").Value = "Enviado"


                Dim opcion As Long = fila_detalle_hechos.Cells("Opcion").Value
                Dim idPedido As Long = fila_detalle_hechos.Cells("IdPedido").Value
                Dim secuencia As Long = fila_detalle_hechos.Cells("Secuencia").Value
                Dim servido As Long = fila_detalle_hechos.Cells("Servido").Value

                bd.Update_BD_Local("cabecera_pedido", "cerrado='S'", "", False,
                     " where id_funcpuestoorig = " & secuencia & " and id_pedido_funcpuesto = " & opcion & " and id_funcpuestodest = " & idPedido & " and id_pedido_funcpuestodest = " & servido, False, "", "", "", -1)

            End If

        Next


        ' Runs only on the last page and draws six yellow lines of the symbol below the articles,
        ' with the fifth line unindented.
        If secCorteBarra.Length > 0 And Not e.HasMorePages Then
            For i = 1 To 6
                y = y + altoLinea
                If i = 5 Then
                    texto = "Ω"
                Else
                    texto = "        Ω"
                End If
                e.Graphics.DrawString(texto, pdFont1, Brushes.Yellow, x, y)
            Next
        End If

        x = 0

        ' The fonts and format are created on each page and disposed here.
        pdFont.Dispose()
        pdFont1.Dispose()
        pdFontBold.Dispose()
        pdFontBold1.Dispose()
        pdFontBold2.Dispose()
        pdFormat.Dispose()

    End Sub
    ''' <summary>
    ''' Text-mode counterpart of ImprimirMesasCocina, with the same header and the same choice of
    ''' articles, one CRLF-terminated line each. It applies the same Enviado marking and cerrado='S'
    ''' update, so calling it also changes the grid and the database.
    ''' </summary>
    Private Function CadenaTextoCocina() As String

        Dim texto As String = ""

        Dim hora_servido As String

        hora_servido = DateTime.Now.ToString("HH:mm:ss")
        texto = lblNomMesa.Text & "   " & hora_servido & vbCrLf
        texto = texto & lblSalon.Text & vbCrLf

        For Each fila_detalle_hechos As DataGridViewRow In grid_detalles_hechos.Rows

            If fila_detalle_hechos.Cells("Estado").Value = "Procesado" Then

                texto &= fila_detalle_hechos.Cells("Articulo").Value & vbCrLf

                ' Pasamos a Emitido

                fila_detalle_hechos.Cells("Estado").Value = "Enviado"

                Dim opcion As Long = fila_detalle_hechos.Cells("Opcion").Value
                Dim idPedido As Long = fila_detalle_hechos.Cells("IdPedido").Value
                Dim secuencia As Long = fila_detalle_hechos.Cells("Secuencia").Value
                Dim servido As Long = fila_detalle_hechos.Cells("Servido").Value


                bd.Update_BD_Local("cabecera_pedido", "cerrado='S'", "", False,
                " where id_funcpuestoorig = " & secuencia & " and id_pedido_funcpuesto = " & opcion & " and id_funcpuestodest = " & idPedido & " and id_pedido_funcpuestodest = " & servido, False, "", "", "", -1)

            End If

        Next

        Return texto

    End Function


    ''' <summary>
    ''' Reads the first printer row for the zone and revision, and returns "" when no row matches.
    ''' fuente starts as Courier New but becomes "" when a row exists with a null alfanumerico.
    ''' numCaracteres keeps its value when no row matches and becomes 35 when the column is null.
    ''' </summary>
    Function obtenerImpresora(bd As ConexionNet, zona As Long, ByRef fuente As String, ByRef numCaracteres As Integer) As String


        Dim consulta As String = "select ruta, alfanumerico, numcaracteres, cortar_ticket from impresoras where zona = " & zona & " and rev = " & Revision & ";"

        fuente = "Courier New" ' Por si no hubiera valor la inicializamos a Courier New

        Dim rs As OleDb.OleDbDataReader = bd.ConsultaBD(consulta)

        obtenerImpresora = ""

        If (rs.Read()) Then

            ' Si se ha pasado alguna ruta con impresora.
            fuente = IIf(IsDBNull(rs("alfanumerico")), "", rs("alfanumerico"))

            obtenerImpresora = rs("ruta")

            numCaracteres = IIf(IsDBNull(rs("numcaracteres")), 35, rs("numcaracteres"))

            ' Only for zone 2 does this also store the row's cut sequence in secCorteBarra;
            ' imprimirEnvioCocina passes zone 5 and reads the cut sequence separately.
            If (zona = 2) Then
                secCorteBarra = IIf(IsDBNull(rs("cortar_ticket")), "", rs("cortar_ticket"))
            End If

        End If

        ' The reader is closed on both paths, whether or not a row was found.
        rs.Close()

    End Function

End Class
