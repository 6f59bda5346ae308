-- Empty seed database of the program. Ids are never reused; dates are kept as text.
CREATE TABLE Empresa (
    idEmpresa INTEGER PRIMARY KEY AUTOINCREMENT,
    nomEmpresa TEXT,
    Seleccionada INTEGER DEFAULT 0,
    Observaciones TEXT,
    Direccion TEXT,
    Poblacion TEXT,
    Municipio TEXT,
    Provincia TEXT,
    Pais TEXT,
    Codigo_postal TEXT,
    Telefono TEXT,
    Cif TEXT,
    email TEXT,
    ccc TEXT,
    cenae TEXT
);

CREATE TABLE Puesto (
    idPuesto INTEGER PRIMARY KEY AUTOINCREMENT,
    idEmpresa INTEGER,
    idFactor INTEGER,
    idSubEmpresas INTEGER,
    idCentroFisico INTEGER,
    idUnidadFuncional INTEGER,
    Empresa TEXT,
    Puesto TEXT,
    Area TEXT,
    Trabajador TEXT,
    Nomautor TEXT,
    Empreautor TEXT,
    FechaInforme TEXT,
    FechaRev TEXT,
    Formautor TEXT,
    Observaciones TEXT,
    trabajadores INTEGER,
    tareas TEXT,
    rutaFoto TEXT,
    rutaVideo TEXT
);

CREATE TABLE Factores (
    idFactor INTEGER PRIMARY KEY AUTOINCREMENT,
    idPuesto INTEGER,
    facA1 INTEGER,
    facA2 INTEGER,
    facA3 INTEGER,
    facA4 INTEGER,
    facA5 INTEGER,
    facA6 INTEGER,
    facAtot INTEGER,
    facB1 INTEGER,
    facB2 INTEGER,
    facB3 INTEGER,
    facB4 INTEGER,
    facBtot INTEGER
);

CREATE TABLE Revisiones (
    idRevision INTEGER PRIMARY KEY AUTOINCREMENT,
    idPuesto INTEGER,
    idPuestoRevision INTEGER,
    revision INTEGER
);

CREATE TABLE Fotos (
    idFotos INTEGER PRIMARY KEY AUTOINCREMENT,
    idTarea INTEGER,
    numMetodo INTEGER,
    rutaFoto TEXT
);
