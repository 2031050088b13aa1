-- Template of the machine database MAINTraq.mdb (a SQLite file standing in for the Access one).
-- Tables and columns as the SQL of 014 names them. The build makes MAINTraq.mdb from this script;
-- DataBaseService copies it into a new database folder.
-- Row 1 of Carpetas is the root of the folder tree; version 2 is the one the program accepts.
-- Deleting a folder, machine or point removes only its own row and leaves the rest to the
-- cascades below, as the Access relationships did. Puntos.Ruta has no relationship: DeleteRuta
-- clears it itself.

CREATE TABLE [DataBase] (
    Version INT,
    Numero INT
);
INSERT INTO [DataBase] (Version, Numero) VALUES (2, 1);

CREATE TABLE Carpetas (
    Carpeta INTEGER PRIMARY KEY AUTOINCREMENT,
    Padre INT REFERENCES Carpetas (Carpeta) ON DELETE CASCADE,
    Nombre VARCHAR(50)
);
INSERT INTO Carpetas (Carpeta, Padre, Nombre) VALUES (1, NULL, 'MAINTraq');

CREATE TABLE Maquinas (
    Maquina INTEGER PRIMARY KEY AUTOINCREMENT,
    Carpeta INT NOT NULL REFERENCES Carpetas (Carpeta) ON DELETE CASCADE,
    Nombre VARCHAR(20),
    Descripcion VARCHAR(255),
    RpmVariable BIT NOT NULL DEFAULT 0,
    Rpm SINGLE,
    RpmMinima INT,
    RpmMaxima INT,
    Potencia SINGLE,
    Fundacion CHAR(1),
    Criticidad CHAR(1),
    Estado CHAR(1),
    GrupoIso INT,
    Datos MEMO,
    Diagnostico CHAR(1)
);

CREATE TABLE Rutas (
    Ruta INTEGER PRIMARY KEY AUTOINCREMENT,
    Carpeta INT NOT NULL REFERENCES Carpetas (Carpeta) ON DELETE CASCADE,
    Nombre VARCHAR(50),
    Periodo INT,
    UltimaInspeccion DATETIME,
    ProximaInspeccion DATETIME
);

CREATE TABLE Puntos (
    Punto INTEGER PRIMARY KEY AUTOINCREMENT,
    Maquina INT NOT NULL REFERENCES Maquinas (Maquina) ON DELETE CASCADE,
    Numero INT,
    Tipo CHAR(1),
    Direccion CHAR(1) NOT NULL,
    Eje INT,
    Rodamiento VARCHAR(50),
    Lubricacion CHAR(1),
    Ubicacion CHAR(1),
    Apoyo CHAR(1),
    Estado CHAR(1),
    Aceleracion BIT NOT NULL DEFAULT 0,
    Velocidad BIT NOT NULL DEFAULT 0,
    Desplazamiento BIT NOT NULL DEFAULT 0,
    Envolvente BIT NOT NULL DEFAULT 0,
    Rpm SINGLE,
    RpmMinima INT,
    RpmMaxima INT,
    FminPasabanda INT,
    FmaxPasabanda INT,
    DuracionImpacto INT,
    TiempoObservacion INT,
    AceleracionHigh SINGLE,
    AceleracionHighHigh SINGLE,
    VelocidadHigh SINGLE,
    VelocidadHighHigh SINGLE,
    DesplazamientoHigh SINGLE,
    DesplazamientoHighHigh SINGLE,
    EnvolventeHigh SINGLE,
    EnvolventeHighHigh SINGLE,
    CorrienteHigh SINGLE,
    CorrienteHighHigh SINGLE,
    TemperaturaHigh SINGLE,
    TemperaturaHighHigh SINGLE,
    Ruta INT,
    Secuencia INT,
    x SINGLE,
    y SINGLE,
    Nombre VARCHAR(50),
    Fecha DATETIME
);

-- Column order matters: MedicionesData and AnalisisData insert without a column list.
CREATE TABLE Mediciones (
    Punto INT NOT NULL REFERENCES Puntos (Punto) ON DELETE CASCADE,
    Fecha DATETIME NOT NULL,
    Rpm SINGLE,
    Aceleracion SINGLE,
    Velocidad SINGLE,
    Desplazamiento SINGLE,
    Envolvente SINGLE,
    Amplitud SINGLE,
    Fase SINGLE,
    Temperatura SINGLE,
    Corriente SINGLE,
    Estado CHAR(1),
    PRIMARY KEY (Punto, Fecha)
);

CREATE TABLE Espectros (
    Punto INT NOT NULL REFERENCES Puntos (Punto) ON DELETE CASCADE,
    Fecha DATETIME NOT NULL,
    Variable INT NOT NULL,
    CantidadLineas INT,
    FrecuenciaMinima INT,
    FrecuenciaMaxima INT,
    Rpm SINGLE,
    Estado CHAR(1),
    Comentarios MEMO,
    Layout MEMO,
    PRIMARY KEY (Punto, Fecha, Variable)
);

CREATE TABLE FormasDeOnda (
    Punto INT NOT NULL REFERENCES Puntos (Punto) ON DELETE CASCADE,
    Fecha DATETIME NOT NULL,
    Variable INT NOT NULL,
    FrecuenciaMuestreo INT,
    CantidadMuestras INT,
    Rpm SINGLE,
    Comentarios MEMO,
    Layout MEMO,
    PRIMARY KEY (Punto, Fecha, Variable)
);

CREATE TABLE Analisis (
    Punto INT NOT NULL REFERENCES Puntos (Punto) ON DELETE CASCADE,
    Variable INT NOT NULL,
    Tipo CHAR(1) NOT NULL,
    Estado CHAR(1),
    Cantidad INT,
    FrecuenciaMinima INT,
    FrecuenciaMaxima INT,
    Promedios INT,
    FrecuenciaMuestreo INT,
    Bandas INT,
    Mascara MEMO,
    Referencia DATETIME,
    CambioAlarma INT,
    CambioPeligro INT,
    PRIMARY KEY (Punto, Variable, Tipo)
);

CREATE TABLE Frecuencias (
    Frecuencia INTEGER PRIMARY KEY AUTOINCREMENT,
    Maquina INT NOT NULL REFERENCES Maquinas (Maquina) ON DELETE CASCADE,
    Nombre VARCHAR(20),
    Orden SINGLE,
    Constante SINGLE,
    RpmDependiente BIT NOT NULL DEFAULT 0
);

CREATE TABLE Mantenimientos (
    Mantenimiento INTEGER PRIMARY KEY AUTOINCREMENT,
    Maquina INT NOT NULL REFERENCES Maquinas (Maquina) ON DELETE CASCADE,
    Fecha DATETIME,
    Titulo VARCHAR(50),
    Descripcion MEMO
);

CREATE TABLE Diagnosticos (
    Diagnostico INTEGER PRIMARY KEY AUTOINCREMENT,
    Maquina INT NOT NULL REFERENCES Maquinas (Maquina) ON DELETE CASCADE,
    Fecha DATETIME,
    Responsable VARCHAR(50),
    Observacion VARCHAR(255),
    ObservacionCumplida BIT NOT NULL DEFAULT 0,
    Tipo CHAR(1),
    Falla VARCHAR(50),
    Prioridad CHAR(1)
);
