-- Esquema del archivo de datos de Clientes (SQLite, en lugar del archivo de Access)
CREATE TABLE Clientes (
    idcliente INTEGER PRIMARY KEY,
    codigo INTEGER,
    nombre TEXT, apellidos TEXT, cif TEXT, direccion TEXT, numero TEXT, piso TEXT, puerta TEXT,
    poblacion TEXT, cp TEXT, telefono TEXT, telefono2 TEXT, movil TEXT, mail TEXT, provincia TEXT,
    descuento TEXT, observaciones TEXT, obs TEXT, baja TEXT
);
CREATE TABLE LineasPedidos (idcliente INTEGER, causaLlamada TEXT);
CREATE TABLE Traducciones (texto TEXT, traduccion TEXT);
