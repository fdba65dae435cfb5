Imports System.Reflection
Imports UtilidadesNet

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A kitchen database made from src/VisorCocina.sql, the form started on it as Sub Main starts it,
''' and ways to touch what a cook touches.
''' </summary>
Friend Module Cocina

    Function NuevaBase(ParamArray datos As String()) As String
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".mdb")
        IO.File.WriteAllBytes(archivo, New Byte() {})
        Dim conexion As New OleDbConnection(CADENAACCESS & archivo)
        conexion.Open()
        Dim esquema As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VisorCocina.sql")
        Call New ConexionNet(conexion).GrabacionBD(IO.File.ReadAllText(esquema) & String.Join(";", datos))
        conexion.Close()
        Return archivo
    End Function

    Function Abrir(archivo As String, Optional idioma As String = "") As frmPrincipal
        Dim conexion As New OleDbConnection(CADENAACCESS & archivo)
        conexion.Open()
        Dim form As New frmPrincipal(conexion, "", "", idioma)
        frmInstance = form
        Return form
    End Function

    ''' <summary>The column v of the query's first row.</summary>
    Function Consultar(archivo As String, sql As String) As Object
        Dim conexion As New OleDbConnection(CADENAACCESS & archivo)
        conexion.Open()
        Dim lector As OleDbDataReader = New ConexionNet(conexion).ConsultaBD(sql)
        lector.Read()
        Consultar = lector("v")
        lector.Close()
        conexion.Close()
    End Function

    ''' <summary>An order send of today, hace minutes ago.</summary>
    Function Venta(id As Integer, envio As Integer, hace As Integer, mesa As Integer, cliente As String, zona As Integer,
                   servida As Integer, unidades As Integer, Optional dias As Integer = 0) As String
        Dim cuando As Date = Date.Now.AddMinutes(-hace).AddDays(-dias)
        Return String.Format("INSERT INTO Ventas VALUES ({0},{1},'{2:yyyy-MM-dd}','{2:HH:mm:ss}',{3},'{4}',{5},{6},0,{7})",
                             id, envio, cuando, mesa, cliente, zona, servida, unidades)
    End Function

    ''' <summary>The tiles that a touch panel shows: each tile's text and its info strip.</summary>
    Function Fichas(panel As Control) As List(Of Label())
        Dim lista As New List(Of Label())
        For Each ficha As Control In panel.Controls
            If TypeOf ficha Is Panel Then lista.Add({CType(ficha.Controls(0), Label), CType(ficha.Controls(1), Label)})
        Next
        Return lista
    End Function

    ''' <summary>A touch (a click) on a control.</summary>
    Sub Tocar(control As Control)
        Try
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    Sub Esperar(condicion As Func(Of Boolean), segundos As Integer)
        Dim limite As Date = Date.Now.AddSeconds(segundos)
        Do Until condicion() OrElse Date.Now > limite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

End Module
