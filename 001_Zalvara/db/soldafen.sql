-- SOLDAFEN database of the door configurator (F_Configurador_soldafen), plainest working form:
-- the tables and views the form reads and writes. PostgreSQL, names quoted to keep their case
-- (the SQL Server stand-in in stubs/TdsServer matches the form's names without case).
CREATE TABLE "A00_Tipos" ("Id" serial PRIMARY KEY, "Nombre" text NOT NULL);
CREATE TABLE "A01_Familias" ("Id" serial PRIMARY KEY, "Nombre" text NOT NULL);
CREATE TABLE "A06_ACABADOS" ("Id" serial PRIMARY KEY, "Nombre" text NOT NULL);
CREATE TABLE "CLIENTES" ("Id" serial PRIMARY KEY, "Cliente" text NOT NULL);
CREATE TABLE "PROVEEDORES" ("Id" serial PRIMARY KEY, "Proveedor" text NOT NULL);
-- One row per model code; Ruta is the template folder under the library ("PUERTAS\PH-K1").
CREATE TABLE "A02_Modelos" ("Id" serial PRIMARY KEY, "Nombre" text NOT NULL, "Ruta" text,
  "Tipo" text, "Familia" text, "Espesor" text, "Valor_Espesor" double precision, "Variante" text, "Mano" text);
CREATE TABLE "OFERTAS" ("Id" serial PRIMARY KEY, "Pedido" text, "Referencia" text, "Cliente" integer,
  "Proveedor" integer, "Codigo" integer, "Cantidad" integer, "Acabado" integer, "Ancho" double precision,
  "Alto" double precision, "Peso" double precision, "Puerta" text, "Fecha_Pedido" timestamp,
  "Fecha_Entrega" timestamp, "Ruta" text, "Procesado_Cad" integer, "Comentarios" text,
  "Ojo_De_Buey" boolean, "Cerradura" boolean, "Tirador" boolean, "Retenedor" boolean, "Estandar" text);
CREATE VIEW "V_FAMILIAS" AS SELECT DISTINCT "Tipo", "Familia" FROM "A02_Modelos";
CREATE VIEW "V_ESPESOR_FAMILIAS" AS SELECT DISTINCT "Familia", "Espesor", "Valor_Espesor" FROM "A02_Modelos";
CREATE VIEW "V_VARIANTES_FAMILIA" AS SELECT DISTINCT "Familia", "Variante" FROM "A02_Modelos";
CREATE VIEW "V_MODELOS2" AS SELECT "Id", "Nombre" AS "Codigo", "Tipo", "Familia", "Espesor", "Variante", "Mano", "Ruta" FROM "A02_Modelos";
CREATE VIEW "V_OFERTAS" AS SELECT o."Id", o."Pedido", o."Referencia", c."Cliente", p."Proveedor", m."Nombre" AS "Codigo",
  o."Cantidad", a."Nombre" AS "Acabado", o."Ancho", o."Alto", o."Peso", o."Puerta", o."Fecha_Pedido", o."Fecha_Entrega",
  o."Ruta", o."Procesado_Cad", o."Comentarios"
  FROM "OFERTAS" o LEFT JOIN "CLIENTES" c ON c."Id" = o."Cliente" LEFT JOIN "PROVEEDORES" p ON p."Id" = o."Proveedor"
  LEFT JOIN "A02_Modelos" m ON m."Id" = o."Codigo" LEFT JOIN "A06_ACABADOS" a ON a."Id" = o."Acabado";
