Imports System.Data.OleDb
Imports UtilidadesNet

''' <summary>
''' The globals that the form's files use, the start of the program, and the unqualified database
''' and colour calls of frmPrincipal.Eventos.vb, which hand on to the form's ConexionNet and ColorearNet.
''' </summary>
Public Module Globales

    Public Const CADENAACCESS As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="
    Public Const BDINFORMES As String = "\Informes.mdb"
    Public Const BDCOCINA As String = "\VisorCocina.mdb"

    Public IdConfiguraciones As Long
    Public val_segundos_actualizacion As Integer
    Public Call_Audio As Boolean
    Public SEL_COLOR As Color
    Public fuente_primaria As Color = Color.Black
    Public color_fuente_primaria As Color = Color.Black
    Public color_observacion As Color = Color.LightYellow
    Public color_hecho As Color
    Public frmInstance As frmPrincipal

    ' Grid columns: the product name carries the observations, indice_item the row number.
    Public Const COL_OBSERVACIONES As String = "nombre_item"
    Public Const COL_NumeroFila As String = "indice_item"
    Public Const COL_Id_num_venta As String = "Num_Factura"
    Public Const COLUMNA_CODIGO_COMANDA As String = "codigo_item"
    Public Const COL_IdEnvio As String = "idEnvio"
    Public Const COL_OBSERVACIONES_HECHOS As String = "nombre_item_2"
    Public Const COL_NumeroFila_hechos As String = "indice_item_2"

    ' Set by frmPrincipal's constructor.
    Friend conexionFormulario As ConexionNet
    Friend coloresFormulario As ColorearNet

    ''' <summary>
    ''' Opens the kitchen database beside the program and shows the main window; the first
    ''' argument, if any, is the language to translate it into. An error in a touch is shown and
    ''' the program goes on, as Windows Forms does on Windows.
    ''' </summary>
    <STAThread()>
    Public Sub Main(ByVal args As String())
        AddHandler Application.ThreadException, Sub(s, e) MessageBox.Show(e.Exception.Message, "VisorCocina")
        Dim conexion As New OleDbConnection(CADENAACCESS & Application.StartupPath & BDCOCINA)
        conexion.Open()
        frmInstance = frmPrincipal.Instance(conexion, "", "", If(args.Length > 0, args(0), ""))
        frmInstance.lanzarPrincipal()
        Application.Run(frmInstance)
    End Sub

    Public Function ConsultaBD(ByVal sSQL As String) As OleDbDataReader
        Return conexionFormulario.ConsultaBD(sSQL)
    End Function

    Public Function GrabacionBD(ByVal sql As String) As Integer
        Return conexionFormulario.GrabacionBD(sql)
    End Function

    Public Function Insert_BD_Local(tabla As String, campos As String, arg3 As String, arg4 As Boolean, arg5 As String) As Integer
        Return conexionFormulario.Insert_BD_Local(tabla, campos, arg3, arg4, arg5)
    End Function

    Public Function Update_BD_Local(tabla As String, campos As String, arg3 As String, arg4 As Boolean, where As String,
                                    arg6 As Boolean, arg7 As String, arg8 As String, arg9 As String, arg10 As Integer) As Integer
        Return conexionFormulario.Update_BD_Local(tabla, campos, arg3, arg4, where, arg6, arg7, arg8, arg9, arg10)
    End Function

    Public Function ObtenerColor_Foco() As Color
        Return coloresFormulario.ObtenerColor_Foco()
    End Function

    Public Function ObtenercolorFondoBoton() As Color
        Return coloresFormulario.ObtenercolorFondoBoton()
    End Function

End Module
