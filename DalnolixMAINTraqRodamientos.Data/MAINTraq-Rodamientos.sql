-- Schema of the bearing catalogue MAINTraq-Rodamientos.mdb (made as a SQLite file by the build),
-- with the tables and columns that the SQL of 025 (data layer) and 009 (updater) names.
-- A manufacturer's bearings go with it (FormBorrarFabricante asks before deleting a manufacturer
-- that still has bearings); a bearing is known by "Fabricante@Codigo", so both names are unique.
CREATE TABLE Fabricantes (
  Fabricante INTEGER PRIMARY KEY AUTOINCREMENT,
  Nombre     VARCHAR(34) UNIQUE
);
CREATE TABLE Rodamientos (
  Rodamiento       INTEGER PRIMARY KEY AUTOINCREMENT,
  Fabricante       INTEGER REFERENCES Fabricantes (Fabricante) ON DELETE CASCADE,
  Nombre           VARCHAR(15),
  NumeroBolas      INTEGER,
  AnguloContacto   REAL,
  DiametroExterior REAL,
  DiametroInterior REAL,
  DiametroBola     REAL,
  FactorBpfi       REAL,
  FactorBpfo       REAL,
  FactorBsf        REAL,
  FactorFtf        REAL,
  UNIQUE (Fabricante, Nombre)
);
CREATE TABLE [Database] (Version INTEGER PRIMARY KEY);
INSERT INTO [Database] (Version) VALUES (2);
