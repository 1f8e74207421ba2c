-- Schema of the VIP database (BDVIP), in the SQLite dialect that the SQL Server stand-in in
-- stubs/SqlServer runs. Column order matters where the program reads by position.
PRAGMA journal_mode = WAL;

CREATE TABLE VipPrm (
    VipPrm_Clave NVARCHAR(4) PRIMARY KEY,
    VipPrm_VecRep NVARCHAR(20) NOT NULL,
    VipPrm_VecPrm NVARCHAR(20) NOT NULL,
    VipPrm_Iva DECIMAL(18,4) NOT NULL,
    VipPrm_Reservado1 NVARCHAR(20),
    VipPrm_Reservado2 NVARCHAR(20),
    VipPrm_RWcargo NVARCHAR(5),
    VipPrm_RWabono NVARCHAR(25) NOT NULL,
    VipPrm_RWpuntos1 DECIMAL(18,4) NOT NULL,
    VipPrm_RWpuntos2 DECIMAL(18,4) NOT NULL,
    VipPrm_RWpuntos3 DECIMAL(18,4) NOT NULL,
    VipPrm_RWpuntos4 DECIMAL(18,4) NOT NULL,
    VipPrm_RWpuntos5 DECIMAL(18,4) NOT NULL
);
INSERT INTO VipPrm VALUES ('0001', '00000000', '10000000', 16, NULL, NULL, '10001',
    '1000210003100041000510006', 100, 200, 300, 400, 500);

CREATE TABLE VipEstado (
    VipEstado_ClaveEstado NVARCHAR(3) PRIMARY KEY,
    VipEstado_Estado NVARCHAR(40)
);

CREATE TABLE VipCiudad (
    VipCiudad_ClaveCiudad NVARCHAR(3) PRIMARY KEY,
    VipCiudad_Ciudad NVARCHAR(40),
    VipCiudad_ClaveEstado NVARCHAR(40)
);

CREATE TABLE VipGrupo (
    VipGrupo_ClaveGrupo NVARCHAR(3) PRIMARY KEY,
    VipGrupo_Grupo NVARCHAR(40)
);

CREATE TABLE VipRec (
    VipRec_Clave NVARCHAR(5) PRIMARY KEY,
    VipRec_Desc NVARCHAR(40)
);

CREATE TABLE VipLoc (
    VipLoc_Clave NVARCHAR(5) PRIMARY KEY,
    VipLoc_Nombre NVARCHAR(40),
    VipLoc_Url NVARCHAR(100),
    VipLoc_Status NVARCHAR(1)
);

CREATE VIEW vwVipLoc AS
SELECT VipLoc_Clave AS aLoc, VipLoc_Nombre AS aNom, VipLoc_Url AS aUrl, VipLoc_Status AS aSta
FROM VipLoc;

CREATE TABLE VipClientes (
    VipClientes_ClaveVip NVARCHAR(20) PRIMARY KEY,
    VipClientes_Nombre NVARCHAR(60),
    VipClientes_Tipo NVARCHAR(1),
    VipClientes_Sexo NVARCHAR(1),
    VipClientes_EdoCivil NVARCHAR(1),
    VipClientes_Status NVARCHAR(1),
    VipClientes_FecAlta DATETIME,
    VipClientes_ClaveCiudad NVARCHAR(3),
    VipClientes_Grupo NVARCHAR(3),
    VipClientes_FecNac DATETIME,
    VipClientes_SaldAnt DECIMAL(18,4)
);

-- Movements: consumption (sale plus tax), points used and rewards of each VIP member.
CREATE TABLE VipCdxRec (
    VipCdxRec_Vip NVARCHAR(20),
    VipCdxRec_Fecha DATETIME,
    VipCdxRec_Vta DECIMAL(18,4),
    VipCdxRec_Iva DECIMAL(18,4),
    VipCdxRec_Imp DECIMAL(18,4),
    VipCdxRec_Cta INT,
    VipCdxRec_Fol INT,
    VipCdxRec_Fec NVARCHAR(10),
    VipCdxRec_Hra NVARCHAR(5),
    VipCdxRec_Hrc NVARCHAR(5),
    VipCdxRec_Pos NVARCHAR(3),
    VipCdxRec_Loc NVARCHAR(5),
    VipCdxRec_Not NVARCHAR(3),
    VipCdxRec_Per INT,
    VipCdxRec_Num NVARCHAR(5),
    VipCdxRec_Nom NVARCHAR(20),
    VipCdxRec_Cla NVARCHAR(3),
    VipCdxRec_Caj NVARCHAR(5),
    VipCdxRec_Pun DECIMAL(18,4),
    VipCdxRec_Lcc NVARCHAR(5),
    VipCdxRec_CA NVARCHAR(1),
    VipCdxRec_VC NVARCHAR(5)
);

-- Age in whole years today.
CREATE VIEW vwVipCliente AS
SELECT VipClientes_ClaveVip AS aVip,
    CAST(strftime('%Y', 'now', 'localtime') AS INTEGER) - CAST(strftime('%Y', VipClientes_FecNac) AS INTEGER)
        - (strftime('%m-%d', 'now', 'localtime') < strftime('%m-%d', VipClientes_FecNac)) AS aEda
FROM VipClientes;

-- One row per member: points used in each month of the current year.
CREATE VIEW vwVipAnuRecPun AS
SELECT c.VipClientes_ClaveVip AS aVip, c.VipClientes_Nombre AS aNom,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '01' THEN m.VipCdxRec_Pun END) AS aEne,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '02' THEN m.VipCdxRec_Pun END) AS aFeb,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '03' THEN m.VipCdxRec_Pun END) AS aMar,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '04' THEN m.VipCdxRec_Pun END) AS aAbr,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '05' THEN m.VipCdxRec_Pun END) AS aMay,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '06' THEN m.VipCdxRec_Pun END) AS aJun,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '07' THEN m.VipCdxRec_Pun END) AS aJul,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '08' THEN m.VipCdxRec_Pun END) AS aAgo,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '09' THEN m.VipCdxRec_Pun END) AS aSep,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '10' THEN m.VipCdxRec_Pun END) AS aOct,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '11' THEN m.VipCdxRec_Pun END) AS aNov,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '12' THEN m.VipCdxRec_Pun END) AS aDic,
    TOTAL(m.VipCdxRec_Pun) AS aTot,
    e.aEda, c.VipClientes_Sexo AS aSex, c.VipClientes_EdoCivil AS aEci, c.VipClientes_Status AS aSta,
    c.VipClientes_FecAlta AS aFea, c.VipClientes_Grupo AS aGpo, c.VipClientes_ClaveCiudad AS aCci,
    ci.VipCiudad_ClaveEstado AS aCed, CAST(strftime('%d', c.VipClientes_FecNac) AS INTEGER) AS aDiaNac,
    CAST(strftime('%m', c.VipClientes_FecNac) AS INTEGER) AS aMesNac
FROM VipClientes c
    INNER JOIN vwVipCliente e ON e.aVip = c.VipClientes_ClaveVip
    LEFT JOIN VipCiudad ci ON ci.VipCiudad_ClaveCiudad = c.VipClientes_ClaveCiudad
    LEFT JOIN VipCdxRec m ON m.VipCdxRec_Vip = c.VipClientes_ClaveVip
        AND strftime('%Y', m.VipCdxRec_Fecha) = strftime('%Y', 'now', 'localtime')
GROUP BY c.VipClientes_ClaveVip;

-- The same for rewards.
CREATE VIEW vwVipAnuRecRec AS
SELECT c.VipClientes_ClaveVip AS aVip, c.VipClientes_Nombre AS aNom,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '01' THEN m.VipCdxRec_Imp END) AS aEne,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '02' THEN m.VipCdxRec_Imp END) AS aFeb,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '03' THEN m.VipCdxRec_Imp END) AS aMar,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '04' THEN m.VipCdxRec_Imp END) AS aAbr,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '05' THEN m.VipCdxRec_Imp END) AS aMay,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '06' THEN m.VipCdxRec_Imp END) AS aJun,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '07' THEN m.VipCdxRec_Imp END) AS aJul,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '08' THEN m.VipCdxRec_Imp END) AS aAgo,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '09' THEN m.VipCdxRec_Imp END) AS aSep,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '10' THEN m.VipCdxRec_Imp END) AS aOct,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '11' THEN m.VipCdxRec_Imp END) AS aNov,
    TOTAL(CASE strftime('%m', m.VipCdxRec_Fecha) WHEN '12' THEN m.VipCdxRec_Imp END) AS aDic,
    TOTAL(m.VipCdxRec_Imp) AS aTot,
    e.aEda, c.VipClientes_Sexo AS aSex, c.VipClientes_EdoCivil AS aEci, c.VipClientes_Status AS aSta,
    c.VipClientes_FecAlta AS aFea, c.VipClientes_Grupo AS aGpo, c.VipClientes_ClaveCiudad AS aCci,
    ci.VipCiudad_ClaveEstado AS aCed, CAST(strftime('%d', c.VipClientes_FecNac) AS INTEGER) AS aDiaNac,
    CAST(strftime('%m', c.VipClientes_FecNac) AS INTEGER) AS aMesNac
FROM VipClientes c
    INNER JOIN vwVipCliente e ON e.aVip = c.VipClientes_ClaveVip
    LEFT JOIN VipCiudad ci ON ci.VipCiudad_ClaveCiudad = c.VipClientes_ClaveCiudad
    LEFT JOIN VipCdxRec m ON m.VipCdxRec_Vip = c.VipClientes_ClaveVip
        AND strftime('%Y', m.VipCdxRec_Fecha) = strftime('%Y', 'now', 'localtime')
GROUP BY c.VipClientes_ClaveVip;

-- Activity log written by Registra_seguridad: A alta, B baja, M modificación, R reporte.
CREATE TABLE VipSeguridad (
    VipSeguridad_Fecha DATETIME,
    VipSeguridad_Tipo NVARCHAR(1),
    VipSeguridad_Actividad NVARCHAR(4000)
);
