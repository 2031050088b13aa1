-- MAINTraqSeg.mdb: the security database (users, their folder grants and module permissions),
-- as the SQL of Data_Provider.vb names it. The build makes the SQLite file from this script.
-- Text compares without regard to case, as in Jet.
-- Column order matters: CopiarDatosDeUsuario copies rows with INSERT INTO X SELECT and no column list.
CREATE TABLE Usuarios (
    Usuario INTEGER PRIMARY KEY AUTOINCREMENT,
    Nombre VARCHAR(20) COLLATE NOCASE,
    NombreCompleto VARCHAR(50) COLLATE NOCASE,
    [Password] VARCHAR(10) NULL COLLATE NOCASE,
    Tipo VARCHAR(3) NOT NULL COLLATE NOCASE
);
CREATE TABLE Carpetas (
    Carpeta INTEGER PRIMARY KEY AUTOINCREMENT,
    Codigo INTEGER,
    [DataBase] VARCHAR(255) COLLATE NOCASE
);
CREATE TABLE CarpetasDeUsuarios (
    Usuario INTEGER,
    Carpeta INTEGER
);
CREATE TABLE ModulosDeUsuarios (
    Usuario INTEGER,
    Modulo INTEGER,
    Lectura BOOLEAN,
    Escritura BOOLEAN
);
