Imports System.Data.OleDb
Imports PanelTactil2017
Imports UtilidadesNet

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the form on the kitchen database: one ConexionNet and one ColorearNet serve all the
    ''' form's files, the colour buttons show the six themes, and the saved screen is loaded.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)
        InitializeComponent()
        Me.conexion = New ConexionNet(conexion)
        conexionBD = Me.conexion
        bd = Me.conexion
        conexionFormulario = Me.conexion
        colorear = New ColorearNet
        clsColores = colorear
        gestionColoresv = colorear
        coloresFormulario = colorear
        redimensionador = New RedimensionarNet
        idioma = idiomaTrad
        formato = "\'yyyy-MM-dd\'"
        ColorCabeceraVisor = colorear.Obtenercolorletra()
        ColorHoraVisor = colorear.Obtenercolorletra()
        Dim botonesColor() As Button = {btnColor1, btnColor2, btnColor3, btnColor4, btnColor5, btnColor6}
        For tema As Integer = 1 To 6
            Colorvista = tema
            botonesColor(tema - 1).BackColor = cargarColorDefecto(1)
        Next
        Colorvista = 1 ' color por defecto
        AddHandler Load, AddressOf frmPrincipal_Load
        AddHandler Resize, AddressOf frmPrincipal_Resize
        AddHandler FormClosing, AddressOf form_cerrar
        PantallaInicial()
    End Sub

    ''' <summary>
    ''' Reads back the configuration that btnSalirConfig saves, loads today's pending and served
    ''' orders of the zone and starts the countdown.
    ''' </summary>
    Private Sub PantallaInicial()
        Dim reg As OleDbDataReader = conexionBD.ConsultaBD("SELECT * FROM Configuraciones")
        If reg.Read Then
            IdConfiguraciones = reg("ID_Config")
            ValorZona = reg("Config_Zonas")
            val_segundos_actualizacion = reg("Config_Segundos")
            SEL_COLOR = Color.FromArgb(reg("Config_Visor"))
            BtnOnOffTotal.Valor = reg("Config_TPV_Ordenado_Fecha")
            BtnOnOffPwd.Valor = reg("Config_TPV_Ordenado_Fecha_pwd")
        End If
        reg.Close()
        lblNomZona.Text = obtenerNomZonaXCodigo(ValorZona)
        SelectorSeg.Value = val_segundos_actualizacion
        lblSegundos.Text = val_segundos_actualizacion
        lblSegActualizacion.Text = val_segundos_actualizacion
        color_hecho = SEL_COLOR

        reg = conexionBD.ConsultaBD("SELECT max(rev) AS rev FROM rutas")
        If reg.Read Then Revision = "" & reg("rev")
        reg.Close()

        CargarPedidosNoServidos()
        CargarPedidosServidos()
        tmrActualizar.Start()
    End Sub

    ''' <summary>
    ''' A touch tile for an order send: its Valor and Objeto are the ids_EnvioFactura.
    ''' </summary>
    Private Function CrearPanelPlantilla_Venta(ByVal envio As ids_EnvioFactura, ByVal texto As String, ByVal texto2 As String,
                                               ByVal colorTexto As Color, ByVal colorInfo As Color, ByVal colorFondo As Color,
                                               ByVal colorFondoInfo As Color, ByVal info As String, ByVal mostrarInfo As Boolean,
                                               ByVal tamaño As Single, ByVal estilo As FontStyle, ByVal arg12 As Boolean,
                                               ByVal arg13 As Boolean) As ObjetoPanel
        Dim panel As New ObjetoPanel(envio, texto, texto2, colorTexto, colorInfo, colorFondo, colorFondoInfo, info,
                                     mostrarInfo, tamaño, estilo, arg12, arg13)
        panel.Objeto = envio
        Return panel
    End Function

    ''' <summary>
    ''' The number of today's pending orders of the zone.
    ''' </summary>
    Private Function ObtenerNumPendientes() As Integer
        Dim reg As OleDbDataReader = conexionBD.ConsultaBD("SELECT count(*) AS pendientes FROM Ventas WHERE Servida = False " &
            "AND Preparado = False AND idZona = ? AND fechaVenta = ?", ValorZona, Format(Date.Now, "yyyy-MM-dd"))
        reg.Read()
        ObtenerNumPendientes = reg("pendientes")
        reg.Close()
    End Function

    ''' <summary>
    ''' A summary of the served-dishes grid: how many dishes it lists, its note rows left out.
    ''' </summary>
    Private Function obtenerResumen() As String
        Dim platos As Integer = 0
        For Each fila As DataGridViewRow In grid_detalles_hechos.Rows
            If fila.Cells(COL_NumeroFila_hechos).Value <> -1 Then platos += 1
        Next
        Return lblTotalServidos.Text & " " & platos
    End Function

End Class
