-- calvaTix database: companies, branches, users, profiles and permissions.
-- PostgreSQL dialect, applied in file-name order to an empty database by the SQL Server
-- stand-in (stubs/SqlServer). Text columns are citext: SQL Server compares text without case.
CREATE EXTENSION IF NOT EXISTS citext;
CREATE SCHEMA IF NOT EXISTS alm;
CREATE SCHEMA IF NOT EXISTS prov;
CREATE SCHEMA IF NOT EXISTS regrep;
CREATE SCHEMA IF NOT EXISTS ccp;
CREATE SCHEMA IF NOT EXISTS srv;
CREATE SCHEMA IF NOT EXISTS vtas;
CREATE SCHEMA IF NOT EXISTS logs;

CREATE TABLE Gob_Empresas (
    Id citext PRIMARY KEY,
    Id_Empresa citext NOT NULL UNIQUE,
    Nombre citext NOT NULL DEFAULT '',
    Domicilio citext NOT NULL DEFAULT '',
    CiudadEdoPais citext NOT NULL DEFAULT '',
    Rfc citext NOT NULL DEFAULT '',
    Telefono citext NOT NULL DEFAULT ''
);

CREATE TABLE Gob_Sucursales (
    Id_Sucursal citext PRIMARY KEY,
    Id serial UNIQUE,
    Nombre citext NOT NULL DEFAULT '',
    Cve_Tipo citext NOT NULL DEFAULT 'ALMACEN'
);

CREATE TABLE Gob_Rel_DirEmpSuc (
    Id_Empresa citext NOT NULL,
    Id_Sucursal citext NOT NULL,
    Clave citext NOT NULL DEFAULT '',
    Nombre citext NOT NULL DEFAULT '',
    Domicilio citext NOT NULL DEFAULT '',
    Grupo citext NOT NULL DEFAULT '',
    PRIMARY KEY (Id_Empresa, Id_Sucursal)
);

CREATE TABLE Gob_Perfiles (
    Id integer PRIMARY KEY,
    Nombre citext NOT NULL,
    Tipo citext NOT NULL DEFAULT 'INCLUYENTE'
);

-- Actions (NUEVO, MODIFICAR, CONSULTAR, ELIMINAR) a profile may do on a form.
CREATE TABLE Gob_PerfilesAcciones (
    Id_Perfil integer NOT NULL,
    Forma citext NOT NULL,
    Accion citext NOT NULL,
    PRIMARY KEY (Id_Perfil, Forma, Accion)
);

-- Named permissions (ACT_CTO_MOV_KDX, EDITAR_SALIDAS, ...) of a profile.
CREATE TABLE Gob_PerfilesPermisos (
    Id_Perfil integer NOT NULL,
    Permiso citext NOT NULL,
    PRIMARY KEY (Id_Perfil, Permiso)
);

CREATE TABLE Gob_Usuarios (
    Id serial PRIMARY KEY,
    Usuario citext NOT NULL UNIQUE,
    Nombre citext NOT NULL DEFAULT '',
    Password citext NOT NULL DEFAULT '',
    Id_Perfil integer NOT NULL,
    Grupo citext NOT NULL DEFAULT '',
    Alm_Ver_Costos citext NOT NULL DEFAULT 'SI',
    Id_Empleado integer,
    Email citext NOT NULL DEFAULT '',
    Estatus citext NOT NULL DEFAULT 'ACTIVO'
);

-- Seed: two companies (EAGLE is the one several forms insist on), two branches, users.
INSERT INTO Gob_Empresas VALUES
 ('EAGLE', 'EAGLE', 'Eagle Equipos SA de CV', 'Av. Industria 100', 'Monterrey, NL, México', 'EEQ010101AB1', '8181000000'),
 ('LINCOLN', 'LINCOLN', 'Lincoln Maquinaria SA de CV', 'Calle Norte 20', 'Saltillo, COAH, México', 'LMA020202CD2', '8442000000');
INSERT INTO Gob_Sucursales (Id_Sucursal, Nombre, Cve_Tipo) VALUES ('MATRIZ', 'Matriz Monterrey', 'ALMACEN'), ('SALTILLO', 'Sucursal Saltillo', 'ALMACEN');
INSERT INTO Gob_Rel_DirEmpSuc VALUES
 ('EAGLE', 'MATRIZ', 'MTY', 'Matriz Monterrey', 'Av. Industria 100', 'NORTE'),
 ('EAGLE', 'SALTILLO', 'SAL', 'Sucursal Saltillo', 'Calle Norte 20', 'NORTE'),
 ('LINCOLN', 'MATRIZ', 'MTY', 'Matriz Monterrey', 'Av. Industria 100', 'NORTE');
INSERT INTO Gob_Perfiles VALUES (1, 'ADMINISTRADOR', 'INCLUYENTE'), (2, 'SUPERVISOR', 'INCLUYENTE'), (3, 'CONSULTA', 'INCLUYENTE');
INSERT INTO Gob_Usuarios (Usuario, Nombre, Password, Id_Perfil, Grupo, Alm_Ver_Costos) VALUES
 ('ADMIN', 'Administrador', 'admin', 1, 'NORTE', 'SI'),
 ('SUPER', 'Supervisor de almacén', 'super', 2, 'NORTE', 'SI'),
 ('CONSULTA', 'Usuario de consulta', 'consulta', 3, 'NORTE', 'NO');
