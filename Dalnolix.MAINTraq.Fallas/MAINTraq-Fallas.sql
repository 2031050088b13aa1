-- Schema of the faults catalogue MAINTraq-Fallas.mdb (made as a SQLite file by the build), with the
-- table and columns that Data/FallasData.vb names. A code stands once (FallasBusiness.Insert reports
-- "ya exista una con el mismo código"); Access compared it without regard to case.
CREATE TABLE Fallas (
  Codigo VARCHAR(5) COLLATE NOCASE NOT NULL PRIMARY KEY,
  Falla  VARCHAR(100)
);
