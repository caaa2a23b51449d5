-- Tablas y datos de prueba del kiosco: Verifica, HQ1 y el servidor vinculado TAR.ATC.
-- Lo carga el sustituto de SQL Server (stubs/SqlServer) la primera vez que arranca.

CREATE TABLE Verifica.dbo.Parametros (IDVerificador varchar(2), WebServer varchar(100), Header nvarchar(100), Footer nvarchar(100), Maximo int);
CREATE TABLE Verifica.dbo.SurveyQuest (QuestID INTEGER PRIMARY KEY, KioscoID varchar(10), StoreID varchar(10), Question nvarchar(200),
  Button1 nvarchar(50), Button2 nvarchar(50), Button3 nvarchar(50), Button4 nvarchar(50));
CREATE TABLE Verifica.dbo.SurveyStats (SurveyStatsID INTEGER PRIMARY KEY, KioscoID varchar(10), StoreID varchar(10), SurveyID varchar(10),
  ActionID varchar(2), Fecha datetime DEFAULT CURRENT_TIMESTAMP);
CREATE TABLE Verifica.dbo.SendMail (Server varchar(100), Port varchar(10), Email varchar(100), Pass varchar(100), FromE varchar(100),
  ToE varchar(100), MessageE nvarchar(200));
CREATE TABLE Verifica.dbo.KioscoStats (StatsID INTEGER PRIMARY KEY, CustomerID varchar(20), KioscoID varchar(10), StoreID varchar(10),
  ActionID int, Fecha datetime DEFAULT CURRENT_TIMESTAMP);
CREATE TABLE Verifica.dbo.SolicitudTarjeta (SolicitudID INTEGER PRIMARY KEY, KioscoID varchar(10), StoreID varchar(10), CustomerID varchar(20),
  CustomerName nvarchar(100), CustomerPhone varchar(30), CustomerEmail varchar(100), Fecha datetime DEFAULT CURRENT_TIMESTAMP);

CREATE TABLE HQ1.dbo.Store (ID int, Name nvarchar(50));
CREATE TABLE HQ1.dbo.Customer (AccountNumber varchar(20), FirstName nvarchar(30), LastName nvarchar(30), PhoneNumber varchar(30), EmailAddress varchar(100));
CREATE TABLE HQ1.dbo.View_ClienteTarjetaWEB (Cedula varchar(20), Cuenta varchar(20), Nombre nvarchar(100), Limite money, UltSaldo money,
  FecUltCom varchar(20), MonUltCompra money, FecApe varchar(20), FecCorte varchar(20), PagarAntesDE varchar(20), Corte varchar(10),
  FecUltPago varchar(20), MonUltPago money, pago_minimo money);

CREATE TABLE TAR.ATC.dbo.REP_CLIENTE_PARA_CORREO_KIOSCO (identificacion varchar(20), nombre nvarchar(100), nombre_empresa nvarchar(100),
  sistema nvarchar(50), nom_sucursal nvarchar(50), ruc varchar(30), telefono_c1 varchar(30), descripcion_estado nvarchar(50),
  fecha_est_cta varchar(25), fecha_inicio_tran varchar(25), fecha_fin_tran varchar(25), saldo_anterior money, saldo_corriente money,
  saldo_30_dias money, saldo_60_dias money, saldo_90_dias money, saldo_120_dias money, f_fin_de_pago varchar(25),
  mensaje_1 nvarchar(200), mensaje_2 nvarchar(200), mensaje_3 nvarchar(200), saldo_cierre money,
  fecha_tran varchar(25), n_documento varchar(20), descrip_documento nvarchar(100), debito money, credito money, saldo money);

INSERT INTO Verifica.dbo.Parametros VALUES ('01', '127.0.0.1:8080', 'Ofertas', 'BelbeTro', 3);
INSERT INTO Verifica.dbo.SurveyQuest (KioscoID, StoreID, Question, Button1, Button2, Button3, Button4)
  VALUES ('01', '1', '¿Como fue su experiencia de compra?', 'Muy satisfactoria', 'Satisfactoria', 'Poco satisfactoria', 'Insatisfactoria');
INSERT INTO Verifica.dbo.SendMail VALUES ('127.0.0.1', '2525', 'kiosco@belbetro.test', 'kiosco', 'kiosco@belbetro.test',
  'tarjetas@belbetro.test', 'Nueva solicitud de tarjeta:');

INSERT INTO HQ1.dbo.Store VALUES (1, 'Tienda Central');
INSERT INTO HQ1.dbo.Customer VALUES ('8-123-456', 'Ana', 'Castillo', '6000-1111', 'ana@correo.test');
INSERT INTO HQ1.dbo.Customer VALUES ('3-222-111', 'Luis', 'Mendoza', '6000-2222', 'luis@correo.test');
INSERT INTO HQ1.dbo.View_ClienteTarjetaWEB VALUES ('8-123-456', '4001-0001', 'ANA CASTILLO', 1500, 320.5, '11/20/2026', 75.25,
  '01/15/2024', '11/30/2026', '12/20/2026', '30', '11/10/2026', 100, 25);
INSERT INTO HQ1.dbo.View_ClienteTarjetaWEB VALUES ('4-555-777', '4001-0002', 'PEDRO RIOS', 800, 0, '', 0,
  '10/01/2026', '11/30/2026', '12/20/2026', '30', '', 0, 0);

INSERT INTO TAR.ATC.dbo.REP_CLIENTE_PARA_CORREO_KIOSCO VALUES ('8-123-456', 'ANA CASTILLO', 'BELBETRO S.A.', 'TARJETA DE CREDITO', 'CENTRAL',
  '155-1-2026', '500-0000', 'AL DIA', '11/30/2026 00:00:00', '11/1/2026 00:00:00', '11/30/2026 00:00:00', 245.25, 320.5, 0, 0, 0, 0,
  '12/20/2026 00:00:00', 'Gracias por su pago', NULL, NULL, 320.5, '11/10/2026 00:00:00', 'PG-0091', 'PAGO', 0, 100, 145.25);
INSERT INTO TAR.ATC.dbo.REP_CLIENTE_PARA_CORREO_KIOSCO VALUES ('8-123-456', 'ANA CASTILLO', 'BELBETRO S.A.', 'TARJETA DE CREDITO', 'CENTRAL',
  '155-1-2026', '500-0000', 'AL DIA', '11/30/2026 00:00:00', '11/1/2026 00:00:00', '11/30/2026 00:00:00', 245.25, 320.5, 0, 0, 0, 0,
  '12/20/2026 00:00:00', 'Gracias por su pago', NULL, NULL, 320.5, '11/20/2026 00:00:00', 'FC-1207', 'COMPRA TIENDA CENTRAL', 175.25, 0, 320.5);
