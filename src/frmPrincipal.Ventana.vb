Imports UtilidadesNet

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private conexionInformes As System.Data.OleDb.OleDbConnection
    Private redimensionador As RedimensionarNet
    Private colorear As ColorearNet
    Private TamañoOrigenAncho As Double
    Private TamañoOrigenAlto As Double
    Private redimensionando As Boolean
    Private idioma As String
    Private multiIdioma As IdiomasNet
    Private colorLetraBotonCliente As System.Drawing.Color
    Private MarcoBotonCliente As System.Drawing.Color
    Private esSQLServer As Boolean
    Private Shared _Default As frmPrincipal

    'Requerido por el Diseñador de Windows Forms

    ''' <summary>
    ''' Cortamos el papel de la impresora
    ''' </summary>
    ''' <param name="strmsjImprime">Texto a imprimir</param>
    Private Sub cortarImpre(ByVal strmsjImprime As String, ByVal impresora As String, ByVal secuencia As String, ByVal saltos As Boolean, Optional ByVal separacionTop As Long = -1, Optional ByVal imagen As Image = Nothing, Optional anchoImagen As Integer = 0)
        RawPrinterHelper.SendStringToPrinter(impresora, strmsjImprime)
        ' The cut sequence goes after the text, so the paper is cut below what was printed; an
        ' empty sequence prints without cutting.
        If secuencia.Length > 0 Then
            CortarTicket(impresora, secuencia, "")
        End If
    End Sub
    Public Sub CortarTicket(ByVal impresora As String, ByVal secuencia As String, ByVal puerto As String)
        Dim codigo1 As String = ""
        Dim codigo2 As String = ""
        Dim codigo3 As String = ""
        Dim codigo4 As String = ""
        Dim codigo5 As String = ""

        ' Each code is a decimal number in the "~"-separated sequence; a position counts when the
        ' sequence has a piece for it, so "27~105" sets the first two codes.
        If UBound(Split(secuencia, Chr(126))) >= 0 Then codigo1 = Split(secuencia, Chr(126))(0)
        If UBound(Split(secuencia, Chr(126))) >= 1 Then codigo2 = Split(secuencia, Chr(126))(1)
        If UBound(Split(secuencia, Chr(126))) >= 2 Then codigo3 = Split(secuencia, Chr(126))(2)
        If UBound(Split(secuencia, Chr(126))) >= 3 Then codigo4 = Split(secuencia, Chr(126))(3)
        If UBound(Split(secuencia, Chr(126))) >= 4 Then codigo5 = Split(secuencia, Chr(126))(4)

        ' All five bytes go out in one send, e.g. "27~100~3~0~1" sends 27, 100, 3, 0, 1; a
        ' position left empty sends Chr(0).
        RawPrinterHelper.SendStringToPrinter(impresora, Chr(Val(codigo1)) & Chr(Val(codigo2)) & Chr(Val(codigo3)) & Chr(Val(codigo4)) & Chr(Val(codigo5)))
    End Sub

    ''' <summary>
    ''' Obtemos la instancia única del formulario
    ''' </summary>
    Public Shared Shadows ReadOnly Property Instance(ByVal conexion As OleDb.OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPrincipal
        Get
            ' Only the first call builds the form; later calls ignore their arguments and just
            ' bring the existing instance to the front.
            If _Default Is Nothing Then
                _Default = New frmPrincipal(conexion, disco, proc, idiomaTrad)
            Else
                _Default.Activate()
            End If
            Return _Default
        End Get
    End Property

    ''' <summary>
    ''' Lanza el programa principal
    ''' </summary>
    Public Sub lanzarPrincipal()

        Me.TraducirFormulario()

        Me.redimensionador.ObtenerDimensiones(Me.TamañoOrigenAncho, Me.TamañoOrigenAlto)

        ' After the first scaling, the current size becomes the reference for later resizes.
        Me.redimensionador.CambiarTamaño(Me, Me.Width, Me.Height, Me.TamañoOrigenAncho, Me.TamañoOrigenAlto)
        TamañoOrigenAncho = Me.Width
        TamañoOrigenAlto = Me.Height


        Me.AbroConexionInformes()


        'Traducimos el formulario
        Me.TraducirFormulario()


        colorLetraBotonCliente = Me.colorear.Obtenercolorletra()
        MarcoBotonCliente = Me.colorear.ObtenerColor_MarcoBoton()

    End Sub
    ''' <summary>
    ''' Traduce el formulario si es necesario
    ''' </summary>
    Private Sub TraducirFormulario()
        ' Translation runs only when a language is set, and uses the main connection, not the
        ' reports one.
        If Me.idioma <> "" Then
            Me.multiIdioma = New IdiomasNet
            Me.multiIdioma.TraducirFormulario(conexion, Me)
        End If

    End Sub
    ''' <summary>
    ''' Abre la conexion con la BD de informes
    ''' </summary>
    Public Sub AbroConexionInformes()
        Dim cad As String
        ' The constant is appended straight onto the startup path with no separator added.
        cad = CADENAACCESS & Application.StartupPath & BDINFORMES
        ' Only creates the connection; it is not opened here.
        Me.conexionInformes = New OleDb.OleDbConnection(cad)
    End Sub
    ''' <summary>
    ''' Permite seleccionar archivo con el explorador
    ''' </summary>
    Private Sub SelectorArchivo()

        Dim fichero As New OpenFileDialog()

        'Establecemos el título de la ventana
        fichero.Title = "Selecciona la Base de Datos"

        'Establecemos el directorio inicial a mostrar
        fichero.InitialDirectory = "D:\"

        'Establecemos el filtro de tipos de archivo a mostrar
        fichero.Filter = "Access (*.mdb)|*.mdb|Todos los archivos (*.*)|*.*"

        'Establecemos el índice del tipo de filtro que se aplicará por defecto
        fichero.FilterIndex = 2

        'Indicamos que se restaure el directorio actual antes de cerrar
        fichero.RestoreDirectory = True

        'Si pinchamos en el botón aceptar
        If fichero.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                'Obtenemos el nombre de archivo seleccionado
                Dim NombreArchivo As String = fichero.FileName


                'Si hay nombre de archivo
                If NombreArchivo.Length > 0 Then
                    Dim constring As String = CADENAACCESS & NombreArchivo

                    ' The previous connection is replaced before opening, and a failed open is
                    ' swallowed, so it may be left closed.
                    conexion = New OleDb.OleDbConnection(constring)
                    Try
                        conexion.Open()

                    Catch ex As System.Exception
                    End Try
                End If

            Catch Ex As Exception
                'Si se produce alguna excepción la mostramos
                MessageBox.Show("Se ha producido un error " & Ex.Message)
            End Try
        Else
            'Si se pulsa sobre el botón cancelar, salimos
            Return
        End If

    End Sub

    ''' <summary>
    ''' Obtiene el nombre del fichero de bd
    ''' </summary>
    Public Function obtenerNombreBD() As String
        Dim nombreBD As String = ""
        ' For Access the name is the file name up to the first VB.DOT separator.
        nombreBD = Split(System.IO.Path.GetFileName(Me.conexion.DataSource), VB.DOT)(0)
        ' The check is case-insensitive; for these SQL Server providers the catalog name is used,
        ' and esSQLServer is never set back to False.
        If LCase(Me.conexion.ConnectionString).Contains("sqloledb") _
           Or LCase(Me.conexion.ConnectionString).Contains("sqlncli11") Then
            nombreBD = Me.conexion.Database
            esSQLServer = True
        End If
        Return UCase(nombreBD)
    End Function
    ''' <summary>
    ''' Obtiene la información del Disco duro y ciertas propiedades del mismo
    ''' </summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""
        Dim cad As String
        cad = CADENAACCESS & Application.StartupPath & BDINFORMES
        Dim conexionInformes As New OleDb.OleDbConnection(cad)
        conexionInformes.Open()
        Dim ConexionLocal As New ConexionNet(conexionInformes)
        Dim dr As OleDb.OleDbDataReader = ConexionLocal.ConsultaBD("select * from Equipo")
        ' Only the first row of Equipo is read; an empty table leaves both values as "".
        If dr.Read Then
            disco = dr("DiscoDuro")
            procesador = dr("Procesador")
        End If
        dr.Close()
        conexionInformes.Close()
    End Sub

    Private Sub frmPrincipal_Load(sender As Object, e As EventArgs)
        TamañoOrigenAncho = Me.Width
        TamañoOrigenAlto = Me.Height
    End Sub

    Private Sub frmPrincipal_Resize(sender As Object, e As EventArgs)
        ' Setting the size below raises Resize again: those nested events are left alone.
        If redimensionando Then Return
        redimensionando = True
        ' The new size is read before the form is set back to its stored size.
        Dim ResizeAncho As Double = Me.Width
        Dim ResizeAlto As Double = Me.Height

        Me.Width = TamañoOrigenAncho
        Me.Height = TamañoOrigenAlto
        ' Scales the controls from the stored size to the new one, then keeps the result as the
        ' base for the next resize.
        Me.redimensionador.CambiarTamaño(Me, TamañoOrigenAncho, TamañoOrigenAlto, ResizeAncho, ResizeAlto)
        TamañoOrigenAncho = Me.Width
        TamañoOrigenAlto = Me.Height
        redimensionando = False
    End Sub

    Private Sub lblTituloSeleccionProductos_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub tmrIdiomas_Tick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick
        ' The timer turns itself off, so each start fires only once.
        tmrIdiomas.Enabled = False
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
