-- IXDAZA database of the door configurator (F_Configurador_Ixdaza), plainest working form: the
-- range tables the form reads. PostgreSQL, names quoted to keep their case (the SQL Server
-- stand-in in stubs/TdsServer matches the form's names without case).
CREATE TABLE "A00_TEMPERATURAS" ("Codigo" text PRIMARY KEY, "Temp_Min" integer, "Temp_Max" integer);
CREATE TABLE "A01_ESPESORES" ("Id" serial PRIMARY KEY, "Codigo" text, "Codigo_Temperatura" text,
  "ALTO_Min" integer, "ALTO_Max" integer, "Ancho_Min" integer, "Ancho_Max" integer, "Codigo_Bastidor" text);
CREATE TABLE "A02_MOTORES" ("Codigo" text PRIMARY KEY, "Frecuencia" integer, "Referencia_Comercial" text, "Orientacion" text);
CREATE TABLE "A03_BASTIDORES" ("Codigo" text PRIMARY KEY);
CREATE TABLE "A04_MARCOS" ("Codigo" text PRIMARY KEY);
CREATE TABLE "A09_Pesos_Vs_Motores" ("Id" serial PRIMARY KEY, "Motor" text, "Codigo_Espesor" text,
  "ALTO_Min" integer, "ALTO_Max" integer, "Peso_Min" integer, "Peso_Max" integer);
CREATE TABLE "A0_FAMILIAS" ("Familia" text PRIMARY KEY);
CREATE TABLE "A_RUTAS" ("Ruta_configurador" text);
CREATE TABLE "CLIENTES" ("Id" serial PRIMARY KEY, "Cliente" text NOT NULL);
CREATE TABLE "PROVEEDORES" ("Id" serial PRIMARY KEY, "Proveedor" text NOT NULL);
CREATE TABLE "OFERTAS" ("Id" serial PRIMARY KEY, "Pedido" text, "Referencia" text);
