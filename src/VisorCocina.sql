-- The kitchen database (SQLite, in place of the Access file): the tables and columns that the
-- program's SQL names. Dates are 'yyyy-MM-dd' text, times 'HH:mm:ss' text, Booleans 0 or 1.
CREATE TABLE Ventas (idventa INTEGER, envio INTEGER, fechaVenta TEXT, horaVenta TEXT, idmesa INTEGER,
    idcliente TEXT, idZona INTEGER, Servida INTEGER DEFAULT 0, Preparado INTEGER DEFAULT 0, CantidadServida INTEGER);
CREATE TABLE t_soporteConfinado2 (NumeroPedido INTEGER, envio INTEGER, Cantidad INTEGER);
CREATE TABLE t_Mesas (idmesa INTEGER PRIMARY KEY, color INTEGER);
CREATE TABLE TPV_Mesas (CodigoMesa INTEGER PRIMARY KEY, NombreMesa TEXT);
CREATE TABLE TPV_Salones (CodigoSalon INTEGER PRIMARY KEY, NombreSalon TEXT);
CREATE TABLE Zonas (CodZona INTEGER);
CREATE TABLE TPV_Zonas (CodigoZona INTEGER PRIMARY KEY, NombreZona TEXT);
CREATE TABLE Configuraciones (ID_Config INTEGER PRIMARY KEY, Config_Visor INTEGER, Config_Zonas INTEGER,
    Config_Segundos INTEGER, Config_TPV_Ordenado_Fecha TEXT, Config_TPV_Ordenado_Fecha_pwd TEXT, Visor_Cocina TEXT);
CREATE TABLE Visores_Cocina (IdEnvio_Local TEXT);
CREATE TABLE Detalle_Comandas (NumVenta INTEGER, CodigoProducto INTEGER, IdEnvio_Local INTEGER, Observaciones TEXT);
CREATE TABLE Detalle_Servido_Visor (NumVentaComanda INTEGER, codProducto INTEGER, IndiceCodigo INTEGER,
    HoraServido TEXT, FechaServido TEXT, IdEnvio_Local INTEGER, Impreso INTEGER);
CREATE TABLE cabecera_pedido (id_funcpuestoorig INTEGER, id_pedido_funcpuesto INTEGER, id_funcpuestodest INTEGER,
    id_pedido_funcpuestodest INTEGER, hora TEXT, fecha TEXT, cerrado TEXT);
CREATE TABLE impresoras (ruta TEXT, alfanumerico TEXT, numcaracteres INTEGER, cortar_ticket TEXT, zona INTEGER,
    rev INTEGER, modoimpresora TEXT);
CREATE TABLE rutas (rev INTEGER);
-- The form's texts in the language given at the start: the control's name and its text.
CREATE TABLE Traducciones (Control TEXT PRIMARY KEY, Texto TEXT);

-- The one configuration row: zone 1, 60 seconds, the default blue for served orders.
INSERT INTO Configuraciones VALUES (1, -10637854, 1, 60, 'False', 'False', 'False');
INSERT INTO rutas VALUES (1);
