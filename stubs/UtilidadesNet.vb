' Stand-in for UtilidadesNet, the maker's utility library, which is not served. It holds the
' members that VisorCocina calls: database access (ConexionNet), the buttons' palette
' (ColorearNet), scaling to the screen (RedimensionarNet), translating a form (IdiomasNet) and VB.DOT.
Imports System.Data
Imports System.Data.OleDb

Namespace UtilidadesNet

    Public Module VB
        Public Const DOT As String = "."
    End Module

    Public Class ConexionNet
        Private conexion As OleDbConnection

        Public Sub New(conexion As OleDbConnection)
            Me.conexion = conexion
        End Sub

        Public Shared Widening Operator CType(conexion As OleDbConnection) As ConexionNet
            Return New ConexionNet(conexion)
        End Operator

        Public Sub Open()
            conexion.Open()
        End Sub

        Public ReadOnly Property DataSource As String
            Get
                Return conexion.DataSource
            End Get
        End Property

        Public ReadOnly Property ConnectionString As String
            Get
                Return conexion.ConnectionString
            End Get
        End Property

        Public ReadOnly Property Database As String
            Get
                Return conexion.Database
            End Get
        End Property

        ''' <summary>Runs a query; values, if any, are bound in order to its ? marks.</summary>
        Public Function ConsultaBD(sSQL As String, ParamArray valores As Object()) As OleDbDataReader
            Return New OleDbDataReader(conexion.Comando(sSQL, valores).ExecuteReader())
        End Function

        ''' <summary>The query's rows as a DataTable (an Object, so callers need no System.Data).</summary>
        Public Function ConsultaBD_DataTable(sql As String) As Object
            Dim tabla As New DataTable()
            tabla.Load(conexion.Comando(sql, {}).ExecuteReader())
            Return tabla
        End Function

        ''' <summary>Runs a statement and returns the rows it changed.</summary>
        Public Function GrabacionBD(sql As String) As Integer
            Return conexion.Comando(sql, {}).ExecuteNonQuery()
        End Function

        ''' <summary>Inserts a row from a "campo='valor'," list; the values go in as parameters.
        ''' The last three arguments are taken and not used here.</summary>
        Public Function Insert_BD_Local(tabla As String, campos As String, arg3 As String, arg4 As Boolean, arg5 As String) As Integer
            Dim nombres As New List(Of String), valores As New List(Of Object), marcas As New List(Of String)
            Separar(campos, nombres, valores)
            For Each n As String In nombres
                marcas.Add("?")
            Next
            Dim sql As String = "INSERT INTO " & tabla & " (" & String.Join(",", nombres) & ") VALUES (" & String.Join(",", marcas) & ")"
            Return conexion.Comando(sql, valores.ToArray()).ExecuteNonQuery()
        End Function

        ''' <summary>Updates from a "campo='valor'," list, values as parameters, with the caller's where
        ''' text appended. The other arguments are taken and not used here.</summary>
        Public Function Update_BD_Local(tabla As String, campos As String, arg3 As String, arg4 As Boolean, where As String,
                                        arg6 As Boolean, arg7 As String, arg8 As String, arg9 As String, arg10 As Integer) As Integer
            Dim nombres As New List(Of String), valores As New List(Of Object)
            Separar(campos, nombres, valores)
            For i As Integer = 0 To nombres.Count - 1
                nombres(i) = nombres(i) & " = ?"
            Next
            Dim sql As String = "UPDATE " & tabla & " SET " & String.Join(", ", nombres) & " " & where
            Return conexion.Comando(sql, valores.ToArray()).ExecuteNonQuery()
        End Function

        ''' <summary>Splits "a='x', b = 5, " into names and values: quotes removed ('' stands for '),
        ''' spaces around names and unquoted values trimmed, a trailing comma allowed.</summary>
        Private Shared Sub Separar(lista As String, nombres As List(Of String), valores As List(Of Object))
            Dim i As Integer = 0
            Do While i < lista.Length
                Dim igual As Integer = lista.IndexOf("="c, i)
                If igual < 0 Then Exit Do
                nombres.Add(lista.Substring(i, igual - i).Trim())
                i = igual + 1
                Do While i < lista.Length AndAlso lista(i) = " "c
                    i += 1
                Loop
                Dim valor As New Text.StringBuilder()
                If i < lista.Length AndAlso lista(i) = "'"c Then
                    i += 1
                    Do While i < lista.Length
                        If lista(i) = "'"c Then
                            If i + 1 < lista.Length AndAlso lista(i + 1) = "'"c Then
                                i += 1
                            Else
                                Exit Do
                            End If
                        End If
                        valor.Append(lista(i))
                        i += 1
                    Loop
                    valores.Add(valor.ToString())
                    i = lista.IndexOf(","c, i)
                Else
                    Dim coma As Integer = lista.IndexOf(","c, i)
                    If coma < 0 Then coma = lista.Length
                    valores.Add(lista.Substring(i, coma - i).Trim())
                    i = coma
                End If
                If i < 0 Then Exit Do
                i += 1
            Loop
        End Sub
    End Class

    ''' <summary>The buttons' palette.</summary>
    Public Class ColorearNet
        Public Function ObtenercolorFondoBoton() As Color
            Return Color.White
        End Function

        Public Function ObtenerColor_Foco() As Color
            Return Color.FromArgb(93, 173, 226)
        End Function

        Public Function Obtenercolorletra() As Color
            Return Color.Black
        End Function

        Public Function ObtenerColor_MarcoBoton() As Color
            Return Color.Gray
        End Function
    End Class

    Public Class RedimensionarNet
        ''' <summary>The screen's working area.</summary>
        Public Sub ObtenerDimensiones(ByRef ancho As Double, ByRef alto As Double)
            ancho = Screen.PrimaryScreen.WorkingArea.Width
            alto = Screen.PrimaryScreen.WorkingArea.Height
        End Sub

        ''' <summary>Scales the form's controls (position, size, font) from the one size of the form
        ''' to the other, and gives the form the new size. The ratio is taken on the client area, where
        ''' the controls lie. A composite control (UserControl) lays out its own inside.</summary>
        Public Sub CambiarTamaño(formulario As Form, anchoDesde As Double, altoDesde As Double, anchoHasta As Double, altoHasta As Double)
            Dim marco As Size = formulario.Size - formulario.ClientSize
            Escalar(formulario, (anchoHasta - marco.Width) / (anchoDesde - marco.Width), (altoHasta - marco.Height) / (altoDesde - marco.Height))
            formulario.Size = New Size(CInt(anchoHasta), CInt(altoHasta))
        End Sub

        Private Sub Escalar(padre As Control, fx As Double, fy As Double)
            For Each c As Control In padre.Controls
                If c.Dock = DockStyle.None Then
                    c.SetBounds(CInt(c.Left * fx), CInt(c.Top * fy), CInt(c.Width * fx), CInt(c.Height * fy))
                End If
                c.Font = New Font(c.Font.FontFamily, CSng(c.Font.Size * Math.Min(fx, fy)), c.Font.Style)
                If Not TypeOf c Is UserControl Then Escalar(c, fx, fy)
            Next
        End Sub
    End Class

    Public Class IdiomasNet
        ''' <summary>Replaces the Text of the form and of each of its controls by the translation
        ''' that the database's Traducciones table holds for that control's name.</summary>
        Public Sub TraducirFormulario(conexion As ConexionNet, formulario As Form)
            Dim textos As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim lector As OleDbDataReader = conexion.ConsultaBD("SELECT Control, Texto FROM Traducciones")
            Do While lector.Read()
                textos(CStr(lector("Control"))) = CStr(lector("Texto"))
            Loop
            lector.Close()
            Traducir(formulario, textos)
        End Sub

        Private Sub Traducir(control As Control, textos As Dictionary(Of String, String))
            If textos.ContainsKey(control.Name) Then control.Text = textos(control.Name)
            For Each hijo As Control In control.Controls
                Traducir(hijo, textos)
            Next
        End Sub
    End Class

End Namespace
