-- CRM: cases, activities and their comments, the workshop log a case shows.
-- Clientes (01_shared.sql), RecepcionMaquinaria and Bitacora (10_articulos.sql) are made by earlier
-- parts; this part adds its columns to them.

CREATE TABLE IF NOT EXISTS NombresUsuarioWeb (Id integer PRIMARY KEY, Nombre citext NOT NULL DEFAULT '', Usuario citext NOT NULL DEFAULT '');
CREATE TABLE IF NOT EXISTS Empleados (Id_Empleado integer PRIMARY KEY);
ALTER TABLE Empleados ADD COLUMN IF NOT EXISTS Nombre citext NOT NULL DEFAULT '';
ALTER TABLE Empleados ADD COLUMN IF NOT EXISTS App citext NOT NULL DEFAULT '';
ALTER TABLE Empleados ADD COLUMN IF NOT EXISTS Apm citext NOT NULL DEFAULT '';

ALTER TABLE RecepcionMaquinaria ADD COLUMN IF NOT EXISTS Folio citext NOT NULL DEFAULT '';

CREATE TABLE IF NOT EXISTS CrmCasos (
    FolioCaso citext PRIMARY KEY,
    id_Cliente citext NOT NULL,
    FechaCreacion timestamp NOT NULL DEFAULT now(),
    TipoCaso citext NOT NULL DEFAULT '',
    TituloCaso citext NOT NULL DEFAULT '',
    Descripcion citext NOT NULL DEFAULT '',
    EstatusCaso citext NOT NULL DEFAULT 'ACTIVO',
    RazonEstatus citext NOT NULL DEFAULT '',
    id_FolioServicio citext NOT NULL DEFAULT '',
    Origen citext NOT NULL DEFAULT '',
    Prioridad citext NOT NULL DEFAULT '',
    AsignadoA integer,
    Fum timestamp NOT NULL DEFAULT now(),
    id_Usuario citext NOT NULL DEFAULT '',
    ChecaVence citext NOT NULL DEFAULT 'NO',
    FechaVence timestamp NOT NULL DEFAULT now()
);

CREATE TABLE IF NOT EXISTS CrmActividades (
    id_Actividad serial PRIMARY KEY,
    FolioCaso citext NOT NULL,
    TipoActividad citext NOT NULL DEFAULT 'TAREA',
    FechaActividad timestamp NOT NULL DEFAULT now(),
    TituloActividad citext NOT NULL DEFAULT '',
    DescripcionActividad citext NOT NULL DEFAULT '',
    RespuestaActividad citext NOT NULL DEFAULT '',
    PrioridadActividad citext NOT NULL DEFAULT 'MEDIA',
    ChecarVence citext NOT NULL DEFAULT 'NO',
    FechaVenceActividad timestamp NOT NULL DEFAULT now(),
    Estatus citext NOT NULL DEFAULT 'ACTIVO',
    Enterado integer NOT NULL DEFAULT 0,
    AsignadoA integer,
    Fum timestamp NOT NULL DEFAULT now(),
    id_Usuario citext NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS CrmActividadesDet (
    id serial PRIMARY KEY,
    id_Actividad integer NOT NULL,
    Fecha timestamp NOT NULL DEFAULT now(),
    Comentario citext NOT NULL DEFAULT '',
    Estatus citext NOT NULL DEFAULT 'PENDIENTE',
    Fum timestamp NOT NULL DEFAULT now(),
    id_Usuario citext NOT NULL DEFAULT ''
);

ALTER TABLE Bitacora ADD COLUMN IF NOT EXISTS Id_Registro serial;
ALTER TABLE Bitacora ADD COLUMN IF NOT EXISTS Fecha timestamp NOT NULL DEFAULT now();
ALTER TABLE Bitacora ADD COLUMN IF NOT EXISTS Id_Empleado integer NOT NULL DEFAULT 0;
ALTER TABLE Bitacora ADD COLUMN IF NOT EXISTS HrInicio citext NOT NULL DEFAULT '';
ALTER TABLE Bitacora ADD COLUMN IF NOT EXISTS HrFin citext NOT NULL DEFAULT '';
ALTER TABLE Bitacora ADD COLUMN IF NOT EXISTS Descripcion citext NOT NULL DEFAULT '';
ALTER TABLE Bitacora ADD COLUMN IF NOT EXISTS Fum timestamp NOT NULL DEFAULT now();
ALTER TABLE Bitacora ADD COLUMN IF NOT EXISTS id_Usuario integer;

-- Seed: a customer's case opened by ADMIN, an activity assigned to ADMIN by SUPER and two tasks
-- that ADMIN assigned to SUPER, with comments; the workshop log of the case's service.
INSERT INTO Clientes (id_Cliente, Nombre, RFC) VALUES ('1001', 'Constructora del Norte SA de CV', 'CNO900101AA1') ON CONFLICT DO NOTHING;
INSERT INTO NombresUsuarioWeb VALUES (1, 'Administrador', 'ADMIN'), (2, 'Supervisor de almacén', 'SUPER') ON CONFLICT DO NOTHING;
INSERT INTO Empleados (Id_Empleado, Nombre, App, Apm) VALUES (501, 'Pedro', 'Ramos', 'Luna') ON CONFLICT DO NOTHING;
INSERT INTO RecepcionMaquinaria (Movimiento, Folio) VALUES ('RM-100', 'SRV-100') ON CONFLICT DO NOTHING;
INSERT INTO CrmCasos (FolioCaso, id_Cliente, TipoCaso, TituloCaso, Descripcion, EstatusCaso, id_FolioServicio, Origen, Prioridad, AsignadoA, id_Usuario)
VALUES ('9001', '1001', 'SERVICIO', 'Falla en montacargas', 'El montacargas no levanta carga', 'ACTIVO', 'SRV-100', 'TELEFONO', 'ALTA', 1, 'ADMIN'),
       ('9002', '1001', 'SERVICIO', 'Cotizar refacciones', 'Cotizar mástil', 'ACTIVO', '', 'CORREO', 'MEDIA', 2, 'SUPER');
INSERT INTO CrmActividades (FolioCaso, FechaActividad, TituloActividad, DescripcionActividad, RespuestaActividad, Estatus, AsignadoA, id_Usuario)
VALUES ('9001', current_date, 'Revisar montacargas', 'Revisar el sistema hidráulico', 'Revisado', 'ACTIVO', 1, 'SUPER'),
       ('9001', current_date, 'Pedir refacción', 'Pedir la bomba hidráulica', 'Pedida', 'ACTIVO', 2, 'ADMIN'),
       ('9002', current_date, 'Enviar cotización', 'Enviar la cotización del mástil', 'Enviada', 'ACTIVO', 2, 'ADMIN');
INSERT INTO CrmActividadesDet (id_Actividad, Comentario, Estatus, id_Usuario) VALUES
 (1, 'Favor de revisar hoy', 'PENDIENTE', 'SUPER'),
 (2, 'La bomba llega el lunes', 'PENDIENTE', 'SUPER'),
 (2, 'Gracias', 'LEIDO', 'ADMIN');
INSERT INTO Bitacora (Fecha, Id_Empleado, HrInicio, HrFin, Descripcion, Servicio, id_Usuario) VALUES
 (current_date, 501, '09:00', '11:30', 'Diagnóstico del sistema hidráulico', 'RM-100', 1);
-- The purchase order of the service's parts, received whole.
INSERT INTO Pedidos (Id_Empresa, Id_Sucursal, Pedido, Proveedor, ServicioTaller) VALUES ('EAGLE', 'MATRIZ', 'OC-SRV-100', '100', 'RM-100') ON CONFLICT DO NOTHING;
INSERT INTO PedidosDet (Id_Empresa, Id_Sucursal, Pedido, Renglon, Articulo, Costo, ImpIva, Pedida, Recibida, CantPendiente) VALUES
 ('EAGLE', 'MATRIZ', 'OC-SRV-100', 1, '000001', 150, 24, 1, 1, 0) ON CONFLICT DO NOTHING;

INSERT INTO Gob_PerfilesPermisos VALUES (2, 'MODIFICAR_ESTATUSCASO') ON CONFLICT DO NOTHING;
