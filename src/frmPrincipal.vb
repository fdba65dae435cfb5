' Declares the fields of a Windows Forms form and adds no behaviour of its own. The fields are a
' network connection object, three panel objects whose events the form can handle, two OleDb
' connections, and colour, minute, timing and scale settings. They also include two parallel sets
' of DataGridView columns, the second marked by a _2 suffix, plus labels, buttons and a panel.
' None of the fields is initialised here, so each starts at its type default: Nothing, 0, False or
' Color.Empty.
Imports System.Net.Sockets
Imports PanelTactil2017
Imports UtilidadesNet

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Dim conexion As ConexionNet
    ''' <summary>
    ''' Starts as False until some code sets it.
    ''' </summary>
    Dim push As Boolean

    ''' <summary>
    ''' Because these are WithEvents, Handles clauses bind to whatever object the field holds.
    ''' Assigning a new ObjetoPanel moves those handlers to the new object, and assigning Nothing
    ''' detaches them.
    ''' </summary>
    Friend WithEvents objPanel_zona As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_Venta As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_Venta_Servidos As PanelTactil2017.ObjetoPanel

    Dim colorTactil As Color
    Dim colorAFT1 As Color
    ''' <summary>
    ''' These two Integer thresholds sit alongside the ColorOrange and ColorRojo fields. Both start
    ''' at 0 until assigned.
    ''' </summary>
    Dim _MinutosAvisoOrange As Integer
    Dim _MinutosAvisoRojo As Integer
    ''' <summary>
    ''' The three Long fields start at 0, so code that compares against them before setting them
    ''' sees a zero time.
    ''' </summary>
    Dim _tiempoactualizando As Long
    Dim tiempoproximaActualizacion As Long
    Dim ultAct As Long
    Dim _TituloCocineros As String
    Dim _SalonesCocina As String
    Dim _SalonSeleccionado As String
    Dim _MesaSeleccionada As String
    ''' <summary>
    ''' Public, unlike the fields around it, so any code holding a reference to the form can read or
    ''' change these two values.
    ''' </summary>
    Public FuenteImpCocina As String
    Public numCaracteres_ImpCocina As Integer
    Dim _NomMesaSeleccionada As String

    ''' <summary>
    ''' PosdY and PosdX are Single while FactorY and FactorX are Double. Under Option Strict On,
    ''' storing a product of a factor in these fields needs an explicit conversion.
    ''' </summary>
    Dim PosdY As Single
    Dim PosdX As Single

    ''' <summary>
    ''' Both OleDbConnection fields are only declared here. They are neither created nor opened, so
    ''' they stay Nothing until assigned.
    ''' </summary>
    Dim BBDD_Cocina As OleDb.OleDbConnection
    Dim BBDD_Tactil As OleDb.OleDbConnection

    Dim RedNet As RedimensionarNet
    Dim ColoresNet As ColorearNet

    Dim ProtocoloTCP As String
    Dim KeyName As String

    Dim FactorY As Double
    Dim FactorX As Double

    Dim _Zona_Actual As String
    Dim FormatApp As String
    Dim _Tamanyotxt As String

    Dim idiomas As IdiomasNet
    Dim ColorOrange As Color
    Dim ColorRojo As Color
    Dim _mesa As String
    Dim _utilizarvisor As Boolean

    ''' <summary>
    ''' Shared, so one slot serves every frmPrincipal instance. Assigning a new form here replaces
    ''' the reference held for all of them.
    ''' </summary>
    Private Shared instancia As frmPrincipal
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' First column set, 25 columns in all. ProductoDeMenu and Menu_item are checkbox columns and
    ''' the rest are text columns.
    ''' </summary>
    Friend WithEvents Hora_servido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idEnvio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidades_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Primero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Segundo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Postre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigo_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precio_unit_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descuento_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomempleado_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Num_Factura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents recargo_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductoDeMenu As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Menu_item As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CodMenu_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents impuesto_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents servido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipoimpuesto_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codempleado_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codfamilia_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents indice_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodProducto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents orden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaImpresion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblNomZona As System.Windows.Forms.Label
    ''' <summary>
    ''' Button3, bt_enviarcocina, the labels and PanelPlatosHechos are WithEvents too, so their
    ''' Click or other events can be bound with Handles clauses.
    ''' </summary>
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents lblNoTienePendientes As System.Windows.Forms.Label
    Friend WithEvents PanelPlatosHechos As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblMinutos As System.Windows.Forms.Label
    Friend WithEvents lblNomMesa As System.Windows.Forms.Label
    Friend WithEvents bt_enviarcocina As System.Windows.Forms.Button
    ''' <summary>
    ''' Second column set, 27 columns. It has every column of the first set with a _2 suffix, except
    ''' that Precio becomes precio_2. It adds two columns the first set lacks: nombre_item_2 and
    ''' Imprimir. Code that copies rows between the two sets by index must allow for this, because
    ''' Hora_servido is at index 0 in the first set but at index 1 in the second.
    ''' </summary>
    Friend WithEvents nombre_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hora_servido_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idEnvio_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Imprimir As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidades_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Primero_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Segundo_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Postre_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigo_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precio_unit_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descuento_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomempleado_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precio_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Num_Factura_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents recargo_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' As in the first set, these two are the only checkbox columns. Their cell values are
    ''' Boolean-like rather than text.
    ''' </summary>
    Friend WithEvents ProductoDeMenu_2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Menu_item_2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CodMenu_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents impuesto_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents servido_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipoimpuesto_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codempleado_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codfamilia_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents indice_item_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodProducto_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents orden_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaImpresion_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblSalon As System.Windows.Forms.Label

End Class
