-- Sample rows for the SOLDAFEN tests (sent through the SQL Server stand-in; replaces all rows).
TRUNCATE A00_Tipos, A01_Familias, A06_ACABADOS, CLIENTES, PROVEEDORES, A02_Modelos, OFERTAS RESTART IDENTITY;
INSERT INTO A00_Tipos (Nombre) VALUES ('BATIENTE'), ('CORREDERA');
INSERT INTO A01_Familias (Nombre) VALUES ('PHB'), ('SH'), ('VH');
INSERT INTO A06_ACABADOS (Nombre) VALUES ('GALVANIZADO'), ('LACADO');
INSERT INTO CLIENTES (Cliente) VALUES ('ACME'), ('BETA');
INSERT INTO PROVEEDORES (Proveedor) VALUES ('HERRAJES SL');
INSERT INTO A02_Modelos (Nombre, Ruta, Tipo, Familia, Espesor, Valor_Espesor, Variante, Mano) VALUES
 ('PHB10K1D', 'PH\PH-K1', 'BATIENTE', 'PHB', '10', 40, 'K1', 'D'),
 ('PHB10K1I', 'PH\PH-K1', 'BATIENTE', 'PHB', '10', 40, 'K1', 'I'),
 ('SH40AD', 'SH\SH-A', 'BATIENTE', 'SH', '40', 40, 'A', 'D'),
 ('SH60AD', 'SH\SH-A', 'BATIENTE', 'SH', '60', 60, 'A', 'D'),
 ('VH40BD', 'VH\VH-B', 'CORREDERA', 'VH', '40', 40, 'B', 'D');
INSERT INTO OFERTAS (Pedido, Referencia, Cliente, Proveedor, Codigo, Cantidad, Acabado, Ancho, Alto, Peso, Puerta, Ruta, Procesado_Cad)
 VALUES ('P100', 'R1', 1, 1, 3, 2, 1, 900, 2100, 25, 'SH40AD-900-2100', 'P100\R1\CAD', 1);
