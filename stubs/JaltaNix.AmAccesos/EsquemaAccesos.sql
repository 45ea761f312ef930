-- Schema of the access database (Tipo 0 runs on SQLite): the tables and columns that the programs'
-- SQL names. Dates are stored as 'yyyy-MM-dd HH:mm:ss'; flags as 0/1.
CREATE TABLE Terminales (Codigo INTEGER PRIMARY KEY, Nombre TEXT, TipoAcceso INTEGER, TipoTerminal INTEGER);
CREATE TABLE Lectores (CodTerminal INTEGER, CodLector INTEGER, Descripcion TEXT, TipoAcceso INTEGER, Direccion TEXT, PRIMARY KEY (CodTerminal, CodLector));
CREATE TABLE Tarjetas (Codigo INTEGER PRIMARY KEY, CodPersonal INTEGER, Descripcion TEXT, Maestra INTEGER DEFAULT 0, Activa INTEGER DEFAULT 1, FechaCaducidad DATETIME);
CREATE TABLE Fichajes (Codigo INTEGER PRIMARY KEY AUTOINCREMENT, CodTerminal INTEGER, CodLector INTEGER, CodTarjeta INTEGER, IdDispositivo TEXT, TipoDispositivo TEXT, Fecha DATETIME, Permitido INTEGER, TipoAcceso INTEGER, TipoTerminal INTEGER, MotivoRechazo INTEGER DEFAULT 0, Entrada INTEGER);
CREATE TABLE Accesos (Codigo INTEGER PRIMARY KEY, DescripcionDispositivo TEXT, RutaFoto TEXT);
CREATE TABLE AccesosEstado (CodAcceso INTEGER, Fecha DATETIME, CodTramo INTEGER, CodTarjeta INTEGER, Estado INTEGER, UltimaEntrada DATETIME, UltimaSalida DATETIME);
CREATE TABLE Eventos (Codigo INTEGER PRIMARY KEY AUTOINCREMENT, CodTerminal INTEGER, CodLector INTEGER, CodTarjeta INTEGER, IdDispositivo TEXT, TipoDispositivo TEXT, Fecha DATETIME, Tipo INTEGER, Descripcion TEXT, Resuelto INTEGER, CodAcceso INTEGER);
CREATE TABLE Parametros (CodEmpresa INTEGER, Seccion TEXT, Clave TEXT, Valor TEXT);
