-- Stand-in for the site's SQL Server database AlviRex, a server that can't be had here: the
-- tables MidaFen reads and writes, a PL/pgSQL function for each stored procedure it calls, and
-- sample rows. start.sh loads it into a local PostgreSQL database "AlviRex" owned by role sa.

CREATE TABLE CS_Report (Report_id VARCHAR(20), Report_desc VARCHAR(200), Report_desc_eng VARCHAR(200),
    Report_note VARCHAR(200), Report_type VARCHAR(20));
CREATE TABLE CS_Report_Param (Report_id VARCHAR(20), Param_id VARCHAR(30), Param_Name VARCHAR(50),
    Param_desc VARCHAR(200), Param_no INTEGER, Require_Valid VARCHAR(1), Cal_Pattern VARCHAR(50), "Default" VARCHAR(50));
CREATE TABLE CS_ACDATE (PROCESS_TYPE VARCHAR(1), BDATE DATE, EDATE DATE);
CREATE TABLE CS_MACHINE_CODE (MC_CODE CHAR(6) PRIMARY KEY, REPORT_FLAG VARCHAR(1));
CREATE TABLE CS_TMP_MACHINE (Machine VARCHAR(6));
CREATE TABLE CS_YEARMONTH_LOCK (LOCK_YEAR INTEGER, LOCK_MONTH INTEGER, LOCK_FLAG VARCHAR(1), ACCOUNT_LOCK_FLAG VARCHAR(1));
CREATE TABLE CS_USER (USER_ID VARCHAR(20), USER_PASS VARCHAR(20), PROCESS_FLAG BOOLEAN);
-- Stock movements: MOVE_TYPE 'FG' for finished goods, 'RM' for raw material.
CREATE TABLE CS_STOCK_MOVE (MOVE_DATE DATE, MOVE_TYPE VARCHAR(2), ITEM_CODE VARCHAR(20), QTY NUMERIC(12, 2));
-- The accounting processing's work table, and the report preparations' one.
CREATE TABLE TEMP02 (MOVE_DATE DATE, MOVE_TYPE VARCHAR(2), ITEM_CODE VARCHAR(20), QTY NUMERIC(12, 2));
CREATE TABLE CS_REPORT_WORK (REPORT_ID VARCHAR(20), MOVE_DATE DATE, MOVE_TYPE VARCHAR(2), ITEM_CODE VARCHAR(20), QTY NUMERIC(12, 2));

-- UP_CSA001 (F/G) and UP_CSA002 (R/M): the period's movements of that type into TEMP02, dates
-- given as MM/DD/YYYY text; totalRow is their count.
CREATE FUNCTION UP_CSA_MOVES(p_Type TEXT, p_BDate TEXT, p_EDate TEXT) RETURNS INTEGER AS $$
DECLARE n INTEGER;
BEGIN
    DELETE FROM TEMP02;
    INSERT INTO TEMP02 SELECT MOVE_DATE, MOVE_TYPE, ITEM_CODE, QTY FROM CS_STOCK_MOVE
        WHERE MOVE_TYPE = p_Type AND MOVE_DATE BETWEEN to_date(p_BDate, 'MM/DD/YYYY') AND to_date(p_EDate, 'MM/DD/YYYY');
    GET DIAGNOSTICS n = ROW_COUNT;
    RETURN n;
END $$ LANGUAGE plpgsql;

CREATE FUNCTION UP_CSA001(p_BDate TEXT, p_EDate TEXT, OUT totalRow INTEGER) AS $$
BEGIN totalRow := UP_CSA_MOVES('FG', p_BDate, p_EDate); END $$ LANGUAGE plpgsql;

CREATE FUNCTION UP_CSA002(p_BDate TEXT, p_EDate TEXT, OUT totalRow INTEGER) AS $$
BEGIN totalRow := UP_CSA_MOVES('RM', p_BDate, p_EDate); END $$ LANGUAGE plpgsql;

-- The report preparations: the period's movements (dates as dd/mm/yyyy text, as the parameter
-- grid shows them) into CS_REPORT_WORK under the report's id, replacing its earlier rows.
CREATE FUNCTION UP_REPORT_WORK(p_Report TEXT, p_BDate TEXT, p_EDate TEXT) RETURNS INTEGER AS $$
DECLARE n INTEGER;
BEGIN
    DELETE FROM CS_REPORT_WORK WHERE REPORT_ID = p_Report;
    INSERT INTO CS_REPORT_WORK SELECT p_Report, MOVE_DATE, MOVE_TYPE, ITEM_CODE, QTY FROM CS_STOCK_MOVE
        WHERE MOVE_DATE BETWEEN to_date(p_BDate, 'DD/MM/YYYY') AND to_date(p_EDate, 'DD/MM/YYYY');
    GET DIAGNOSTICS n = ROW_COUNT;
    RETURN n;
END $$ LANGUAGE plpgsql;

-- EXEC UP_CMP001 'Y', BDate, EDate, '0': the finished goods of the period.
CREATE FUNCTION UP_CMP001(p_Flag TEXT, p_BDate TEXT, p_EDate TEXT, p_Opt TEXT, OUT totalRow INTEGER) AS $$
BEGIN
    totalRow := UP_REPORT_WORK('CMP001', p_BDate, p_EDate);
    DELETE FROM CS_REPORT_WORK WHERE REPORT_ID = 'CMP001' AND MOVE_TYPE <> 'FG';
END $$ LANGUAGE plpgsql;

-- EXEC UP_CMP002 'Y', BDate, EDate: all movements of the period.
CREATE FUNCTION UP_CMP002(p_Flag TEXT, p_BDate TEXT, p_EDate TEXT, OUT totalRow INTEGER) AS $$
BEGIN totalRow := UP_REPORT_WORK('CMP002', p_BDate, p_EDate); END $$ LANGUAGE plpgsql;

CREATE FUNCTION UP_CSA016(p_BDate TEXT, p_EDate TEXT, OUT totalRow INTEGER) AS $$
BEGIN totalRow := UP_REPORT_WORK('CSA016', p_BDate, p_EDate); END $$ LANGUAGE plpgsql;

INSERT INTO CS_USER VALUES ('admin', 'admin123', TRUE), ('user', 'user123', FALSE);

INSERT INTO CS_ACDATE VALUES ('1', '2024-05-01', '2024-05-31'), ('2', '2024-04-01', '2024-04-30');

INSERT INTO CS_MACHINE_CODE VALUES ('MC01', NULL), ('MC02', NULL), ('MC03', NULL), ('MC04', NULL);

INSERT INTO CS_YEARMONTH_LOCK VALUES (2024, 4, NULL, NULL), (2024, 5, NULL, NULL), (2024, 6, NULL, NULL);

INSERT INTO CS_STOCK_MOVE VALUES
('2024-04-10', 'FG', 'FG-100', 10), ('2024-04-20', 'RM', 'RM-200', 50),
('2024-05-02', 'FG', 'FG-100', 12), ('2024-05-15', 'FG', 'FG-101', 8), ('2024-05-30', 'FG', 'FG-102', 5),
('2024-05-03', 'RM', 'RM-200', 40), ('2024-05-21', 'RM', 'RM-201', 25),
('2024-06-01', 'FG', 'FG-100', 7);

INSERT INTO CS_Report (Report_id, Report_desc, Report_desc_eng, Report_note, Report_type) VALUES
('CMP001', 'รายงานเปรียบเทียบการผลิต CMP001', 'Production comparison report CMP001', NULL, 'PLANNING'),
('CMP002', 'รายงานเปรียบเทียบการผลิต CMP002', 'Production comparison report CMP002', NULL, 'PLANNING'),
('CSA003', 'รายงานสำหรับบัญชี CSA003', 'Account report CSA003', NULL, 'ACCOUNT'),
('CSA003_INCLUDE', 'รายงานสำหรับบัญชี CSA003_INCLUDE', 'Account report CSA003_INCLUDE', NULL, 'ACCOUNT'),
('CSA003_SUM', 'รายงานสำหรับบัญชี CSA003_SUM', 'Account report CSA003_SUM', NULL, 'ACCOUNT'),
('CSA005', 'รายงานสำหรับบัญชี CSA005', 'Account report CSA005', NULL, 'ACCOUNT'),
('CSA005A', 'รายงานสำหรับบัญชี CSA005A', 'Account report CSA005A', NULL, 'ACCOUNT'),
('CSA005_SUM', 'รายงานสำหรับบัญชี CSA005_SUM', 'Account report CSA005_SUM', NULL, 'ACCOUNT'),
('CSA006', 'รายงานสำหรับบัญชี CSA006', 'Account report CSA006', NULL, 'ACCOUNT'),
('CSA006A', 'รายงานสำหรับบัญชี CSA006A', 'Account report CSA006A', NULL, 'ACCOUNT'),
('CSA006_SUM', 'รายงานสำหรับบัญชี CSA006_SUM', 'Account report CSA006_SUM', NULL, 'ACCOUNT'),
('CSA008_SUM', 'รายงานสำหรับบัญชี CSA008_SUM', 'Account report CSA008_SUM', NULL, 'ACCOUNT'),
('CSA009', 'รายงานสำหรับบัญชี CSA009', 'Account report CSA009', NULL, 'ACCOUNT'),
('CSA009_INCLUDE', 'รายงานสำหรับบัญชี CSA009_INCLUDE', 'Account report CSA009_INCLUDE', NULL, 'ACCOUNT'),
('CSA009_SUM', 'รายงานสำหรับบัญชี CSA009_SUM', 'Account report CSA009_SUM', NULL, 'ACCOUNT'),
('CSA010', 'รายงานสำหรับบัญชี CSA010', 'Account report CSA010', NULL, 'ACCOUNT'),
('CSA016', 'รายงานสำหรับบัญชี CSA016', 'Account report CSA016', NULL, 'ACCOUNT'),
('CSA016_SUM', 'รายงานสำหรับบัญชี CSA016_SUM', 'Account report CSA016_SUM', NULL, 'ACCOUNT'),
('CSFZR014', 'รายงานเขตปลอดอากร CSFZR014', 'Free zone report CSFZR014', NULL, 'FREEZONE'),
('CSFZR061', 'รายงานเขตปลอดอากร CSFZR061', 'Free zone report CSFZR061', NULL, 'FREEZONE'),
('CSFZR072', 'รายงานเขตปลอดอากร CSFZR072', 'Free zone report CSFZR072', NULL, 'FREEZONE'),
('CSFZR073', 'รายงานเขตปลอดอากร CSFZR073', 'Free zone report CSFZR073', NULL, 'FREEZONE'),
('CSR32', 'รายงานสต็อกคลังสินค้า CSR32', 'Warehouse stock report CSR32', NULL, 'STORE'),
('CSR33', 'รายงานสต็อกคลังสินค้า CSR33', 'Warehouse stock report CSR33', NULL, 'STORE'),
('CSRW03', 'รายงานการขาย CSRW03', 'Sales report CSRW03', NULL, 'SALES'),
('CSRW06', 'รายงานการขาย CSRW06', 'Sales report CSRW06', NULL, 'SALES'),
('CSRW06IA', 'รายงานการขาย CSRW06IA', 'Sales report CSRW06IA', NULL, 'SALES'),
('CSRW06IB', 'รายงานการขาย CSRW06IB', 'Sales report CSRW06IB', NULL, 'SALES'),
('CSRW06IC', 'รายงานการขาย CSRW06IC', 'Sales report CSRW06IC', NULL, 'SALES'),
('CSRW06IL', 'รายงานการขาย CSRW06IL', 'Sales report CSRW06IL', NULL, 'SALES'),
('CSRW06IM', 'รายงานการขาย CSRW06IM', 'Sales report CSRW06IM', NULL, 'SALES'),
('CSRW06PA', 'รายงานการขาย CSRW06PA', 'Sales report CSRW06PA', NULL, 'SALES'),
('CSRW06PB', 'รายงานการขาย CSRW06PB', 'Sales report CSRW06PB', NULL, 'SALES'),
('PHV01', 'รายงานสต็อกตรวจนับจริง PHV01', 'Physical stock report PHV01', NULL, 'PHYSICAL'),
('PHV02', 'รายงานสต็อกตรวจนับจริง PHV02', 'Physical stock report PHV02', NULL, 'PHYSICAL'),
('PHV03', 'รายงานสต็อกตรวจนับจริง PHV03', 'Physical stock report PHV03', NULL, 'PHYSICAL'),
('PHV04', 'รายงานสต็อกตรวจนับจริง PHV04', 'Physical stock report PHV04', NULL, 'PHYSICAL');

INSERT INTO CS_Report_Param (Report_id, Param_id, Param_Name, Param_desc, Param_no, Require_Valid, Cal_Pattern, "Default") VALUES
('CMP001', 'dateFrom', 'dateFrom', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 1, 'Y', NULL, '01/05/2024'),
('CMP001', 'dateTo', 'dateTo', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 2, 'Y', NULL, '31/05/2024'),
('CMP001', 'inMc', 'inMc', 'ค่าของ inMc', 3, NULL, NULL, NULL),
('CMP002', 'dateFrom', 'dateFrom', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 1, 'Y', NULL, '01/05/2024'),
('CMP002', 'dateTo', 'dateTo', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 2, 'Y', NULL, '31/05/2024'),
('CSA003', 'dateFrom', 'dateFrom', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 1, 'Y', NULL, '01/05/2024'),
('CSA003', 'dateTo', 'dateTo', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 2, 'Y', NULL, '31/05/2024'),
('CSA003', 'OPT1', 'OPT1', 'ค่าของ OPT1', 3, NULL, NULL, NULL),
('CSA003', 'OPT2', 'OPT2', 'ค่าของ OPT2', 4, NULL, NULL, NULL),
('CSA003_INCLUDE', 'dateFrom', 'dateFrom', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 1, 'Y', NULL, '01/05/2024'),
('CSA003_INCLUDE', 'dateTo', 'dateTo', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 2, 'Y', NULL, '31/05/2024'),
('CSA003_INCLUDE', 'OPT1', 'OPT1', 'ค่าของ OPT1', 3, NULL, NULL, NULL),
('CSA003_INCLUDE', 'OPT2', 'OPT2', 'ค่าของ OPT2', 4, NULL, NULL, NULL),
('CSA003_SUM', '@p_opt1', 'p_opt1', 'ค่าของ p_opt1', 1, NULL, NULL, NULL),
('CSA003_SUM', '@p_opt2', 'p_opt2', 'ค่าของ p_opt2', 2, NULL, NULL, NULL),
('CSA003_SUM', '@p_datefrom', 'p_datefrom', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 3, 'Y', NULL, '01/05/2024'),
('CSA003_SUM', '@p_dateto', 'p_dateto', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 4, 'Y', NULL, '31/05/2024'),
('CSA005', 'dateFrom', 'dateFrom', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 1, 'Y', NULL, '01/05/2024'),
('CSA005', 'dateTo', 'dateTo', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 2, 'Y', NULL, '31/05/2024'),
('CSA005', 'OPT1', 'OPT1', 'ค่าของ OPT1', 3, NULL, NULL, NULL),
('CSA005', 'OPT2', 'OPT2', 'ค่าของ OPT2', 4, NULL, NULL, NULL),
('CSA005A', 'dateFrom', 'dateFrom', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 1, 'Y', NULL, '01/05/2024'),
('CSA005A', 'dateTo', 'dateTo', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 2, 'Y', NULL, '31/05/2024'),
('CSA005A', 'OPT1', 'OPT1', 'ค่าของ OPT1', 3, NULL, NULL, NULL),
('CSA005A', 'OPT2', 'OPT2', 'ค่าของ OPT2', 4, NULL, NULL, NULL),
('CSA005_SUM', 'dateFrom', 'dateFrom', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 1, 'Y', NULL, '01/05/2024'),
('CSA005_SUM', 'dateTo', 'dateTo', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 2, 'Y', NULL, '31/05/2024'),
('CSA005_SUM', 'OPT1', 'OPT1', 'ค่าของ OPT1', 3, NULL, NULL, NULL),
('CSA005_SUM', 'OPT2', 'OPT2', 'ค่าของ OPT2', 4, NULL, NULL, NULL),
('CSA006', 'BDate', 'BDate', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 1, 'Y', NULL, '01/05/2024'),
('CSA006', 'EDate', 'EDate', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 2, 'Y', NULL, '31/05/2024'),
('CSA006', 'Machine', 'Machine', 'ค่าของ Machine', 3, NULL, NULL, NULL),
('CSA006', 'OPT1', 'OPT1', 'ค่าของ OPT1', 4, NULL, NULL, NULL),
('CSA006', 'OPT2', 'OPT2', 'ค่าของ OPT2', 5, NULL, NULL, NULL),
('CSA006', 'OPT3', 'OPT3', 'ค่าของ OPT3', 6, NULL, NULL, NULL),
('CSA006A', 'BDate', 'BDate', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 1, 'Y', NULL, '01/05/2024'),
('CSA006A', 'EDate', 'EDate', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 2, 'Y', NULL, '31/05/2024'),
('CSA006A', 'OPT1', 'OPT1', 'ค่าของ OPT1', 3, NULL, NULL, NULL),
('CSA006A', 'OPT2', 'OPT2', 'ค่าของ OPT2', 4, NULL, NULL, NULL),
('CSA006A', 'OPT3', 'OPT3', 'ค่าของ OPT3', 5, NULL, NULL, NULL),
('CSA006A', 'OPT4', 'OPT4', 'ค่าของ OPT4', 6, NULL, NULL, NULL),
('CSA006_SUM', 'BDate', 'BDate', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 1, 'Y', NULL, '01/05/2024'),
('CSA006_SUM', 'EDate', 'EDate', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 2, 'Y', NULL, '31/05/2024'),
('CSA006_SUM', 'OPT1', 'OPT1', 'ค่าของ OPT1', 3, NULL, NULL, NULL),
('CSA006_SUM', 'OPT2', 'OPT2', 'ค่าของ OPT2', 4, NULL, NULL, NULL),
('CSA006_SUM', 'OPT3', 'OPT3', 'ค่าของ OPT3', 5, NULL, NULL, NULL),
('CSA008_SUM', '@p_BDate', 'p_BDate', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 1, 'Y', NULL, '01/05/2024'),
('CSA008_SUM', '@p_EDate', 'p_EDate', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 2, 'Y', NULL, '31/05/2024'),
('CSA008_SUM', '@p_OPT1', 'p_OPT1', 'ค่าของ p_OPT1', 3, NULL, NULL, NULL),
('CSA008_SUM', '@p_OPT2', 'p_OPT2', 'ค่าของ p_OPT2', 4, NULL, NULL, NULL),
('CSA008_SUM', '@p_OPT3', 'p_OPT3', 'ค่าของ p_OPT3', 5, NULL, NULL, NULL),
('CSA009', 'endDate', 'endDate', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 1, 'Y', NULL, '31/05/2024'),
('CSA009', 'inMc', 'inMc', 'ค่าของ inMc', 2, NULL, NULL, NULL),
('CSA009', 'OPT1', 'OPT1', 'ค่าของ OPT1', 3, NULL, NULL, NULL),
('CSA009', 'OPT3', 'OPT3', 'ค่าของ OPT3', 4, NULL, NULL, NULL),
('CSA009_INCLUDE', 'endDate', 'endDate', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 1, 'Y', NULL, '31/05/2024'),
('CSA009_INCLUDE', 'inMc', 'inMc', 'ค่าของ inMc', 2, NULL, NULL, NULL),
('CSA009_INCLUDE', 'OPT1', 'OPT1', 'ค่าของ OPT1', 3, NULL, NULL, NULL),
('CSA009_INCLUDE', 'OPT3', 'OPT3', 'ค่าของ OPT3', 4, NULL, NULL, NULL),
('CSA009_SUM', 'BDate', 'BDate', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 1, 'Y', NULL, '01/05/2024'),
('CSA009_SUM', 'EDate', 'EDate', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 2, 'Y', NULL, '31/05/2024'),
('CSA009_SUM', 'OPT1', 'OPT1', 'ค่าของ OPT1', 3, NULL, NULL, NULL),
('CSA009_SUM', 'OPT2', 'OPT2', 'ค่าของ OPT2', 4, NULL, NULL, NULL),
('CSA009_SUM', 'OPT3', 'OPT3', 'ค่าของ OPT3', 5, NULL, NULL, NULL),
('CSA010', 'dateFrom', 'dateFrom', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 1, 'Y', NULL, '01/05/2024'),
('CSA010', 'dateTo', 'dateTo', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 2, 'Y', NULL, '31/05/2024'),
('CSA016', 'BDate', 'BDate', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 1, 'Y', NULL, '01/05/2024'),
('CSA016', 'Cust', 'Cust', 'ค่าของ Cust', 2, NULL, NULL, NULL),
('CSA016', 'EDate', 'EDate', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 3, 'Y', NULL, '31/05/2024'),
('CSA016', 'OPT1', 'OPT1', 'ค่าของ OPT1', 4, NULL, NULL, NULL),
('CSA016', 'OPT2', 'OPT2', 'ค่าของ OPT2', 5, NULL, NULL, NULL),
('CSA016', 'OPT3', 'OPT3', 'ค่าของ OPT3', 6, NULL, NULL, NULL),
('CSA016', 'Status', 'Status', 'ค่าของ Status', 7, NULL, NULL, NULL),
('CSA016_SUM', 'BDate', 'BDate', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 1, 'Y', NULL, '01/05/2024'),
('CSA016_SUM', 'EDate', 'EDate', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 2, 'Y', NULL, '31/05/2024'),
('CSA016_SUM', 'OPT1', 'OPT1', 'ค่าของ OPT1', 3, NULL, NULL, NULL),
('CSA016_SUM', 'OPT2', 'OPT2', 'ค่าของ OPT2', 4, NULL, NULL, NULL),
('CSA016_SUM', 'OPT3', 'OPT3', 'ค่าของ OPT3', 5, NULL, NULL, NULL),
('CSA016_SUM', 'Status', 'Status', 'ค่าของ Status', 6, NULL, NULL, NULL),
('CSFZR014', 'CUS_BDATE', 'CUS_BDATE', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 1, 'Y', NULL, '01/05/2024'),
('CSFZR014', 'CUS_EDATE', 'CUS_EDATE', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 2, 'Y', NULL, '31/05/2024'),
('CSFZR014', 'CUST_CODE', 'CUST_CODE', 'ค่าของ CUST_CODE', 3, NULL, NULL, NULL),
('CSFZR014', 'DELI_BDATE', 'DELI_BDATE', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 4, 'Y', NULL, '01/05/2024'),
('CSFZR014', 'DELI_EDATE', 'DELI_EDATE', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 5, 'Y', NULL, '31/05/2024'),
('CSFZR014', 'PRIVILEGE', 'PRIVILEGE', 'ค่าของ PRIVILEGE', 6, NULL, NULL, NULL),
('CSFZR014', 'SHIPPING', 'SHIPPING', 'ค่าของ SHIPPING', 7, NULL, NULL, NULL),
('CSFZR014', 'TFS_TYPE', 'TFS_TYPE', 'ค่าของ TFS_TYPE', 8, NULL, NULL, NULL),
('CSFZR061', 'CUSTCODE', 'CUSTCODE', 'ค่าของ CUSTCODE', 1, NULL, NULL, NULL),
('CSFZR061', 'DATEFROM', 'DATEFROM', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 2, 'Y', NULL, '01/05/2024'),
('CSFZR061', 'DATETO', 'DATETO', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 3, 'Y', NULL, '31/05/2024'),
('CSFZR061', 'GRADE', 'GRADE', 'ค่าของ GRADE', 4, NULL, NULL, NULL),
('CSFZR061', 'INVNOFROM', 'INVNOFROM', 'ค่าของ INVNOFROM', 5, NULL, NULL, NULL),
('CSFZR061', 'INVNOTO', 'INVNOTO', 'ค่าของ INVNOTO', 6, NULL, NULL, NULL),
('CSFZR072', 'custCodeFrom', 'custCodeFrom', 'ค่าของ custCodeFrom', 1, NULL, NULL, NULL),
('CSFZR072', 'custCodeTo', 'custCodeTo', 'ค่าของ custCodeTo', 2, NULL, NULL, NULL),
('CSFZR073', 'invoiceNo', 'invoiceNo', 'ค่าของ invoiceNo', 1, NULL, NULL, NULL),
('CSR32', 'endDate', 'endDate', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 1, 'Y', NULL, '31/05/2024'),
('CSR32', 'whCodeFrom', 'whCodeFrom', 'ค่าของ whCodeFrom', 2, NULL, NULL, NULL),
('CSR32', 'whCodeTo', 'whCodeTo', 'ค่าของ whCodeTo', 3, NULL, NULL, NULL),
('CSR33', 'endDate', 'endDate', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 1, 'Y', NULL, '31/05/2024'),
('CSR33', 'whCodeFrom', 'whCodeFrom', 'ค่าของ whCodeFrom', 2, NULL, NULL, NULL),
('CSR33', 'whCodeTo', 'whCodeTo', 'ค่าของ whCodeTo', 3, NULL, NULL, NULL),
('CSRW03', 'BDate', 'BDate', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 1, 'Y', NULL, '01/05/2024'),
('CSRW03', 'Cust', 'Cust', 'ค่าของ Cust', 2, NULL, NULL, NULL),
('CSRW06', 'BDATE', 'BDATE', 'วันที่เริ่มต้น (วว/ดด/ปปปป)', 1, 'Y', NULL, '01/05/2024'),
('CSRW06', 'EDATE', 'EDATE', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 2, 'Y', NULL, '31/05/2024'),
('CSRW06', 'TYPE', 'TYPE', 'ค่าของ TYPE', 3, NULL, NULL, NULL),
('CSRW06IA', 'SHOW_SIGN', 'SHOW_SIGN', 'ค่าของ SHOW_SIGN', 1, NULL, NULL, NULL),
('CSRW06IA', 'INVOICE_NO', 'INVOICE_NO', 'ค่าของ INVOICE_NO', 2, NULL, NULL, NULL),
('CSRW06IA', 'PO_NO', 'PO_NO', 'ค่าของ PO_NO', 3, NULL, NULL, NULL),
('CSRW06IB', 'SHOW_SIGN', 'SHOW_SIGN', 'ค่าของ SHOW_SIGN', 1, NULL, NULL, NULL),
('CSRW06IB', 'INVOICE_NO', 'INVOICE_NO', 'ค่าของ INVOICE_NO', 2, NULL, NULL, NULL),
('CSRW06IB', 'PO_NO', 'PO_NO', 'ค่าของ PO_NO', 3, NULL, NULL, NULL),
('CSRW06IC', 'SHOW_SIGN', 'SHOW_SIGN', 'ค่าของ SHOW_SIGN', 1, NULL, NULL, NULL),
('CSRW06IC', 'INVOICE_NO', 'INVOICE_NO', 'ค่าของ INVOICE_NO', 2, NULL, NULL, NULL),
('CSRW06IC', 'PO_NO', 'PO_NO', 'ค่าของ PO_NO', 3, NULL, NULL, NULL),
('CSRW06IL', 'SHOW_SIGN', 'SHOW_SIGN', 'ค่าของ SHOW_SIGN', 1, NULL, NULL, NULL),
('CSRW06IL', 'INVOICE_NO', 'INVOICE_NO', 'ค่าของ INVOICE_NO', 2, NULL, NULL, NULL),
('CSRW06IL', 'PO_NO', 'PO_NO', 'ค่าของ PO_NO', 3, NULL, NULL, NULL),
('CSRW06IM', 'SHOW_SIGN', 'SHOW_SIGN', 'ค่าของ SHOW_SIGN', 1, NULL, NULL, NULL),
('CSRW06IM', 'INVOICE_NO', 'INVOICE_NO', 'ค่าของ INVOICE_NO', 2, NULL, NULL, NULL),
('CSRW06IM', 'PO_NO', 'PO_NO', 'ค่าของ PO_NO', 3, NULL, NULL, NULL),
('CSRW06PA', 'SHOW_SIGN', 'SHOW_SIGN', 'ค่าของ SHOW_SIGN', 1, NULL, NULL, NULL),
('CSRW06PA', 'INVOICE_NO', 'INVOICE_NO', 'ค่าของ INVOICE_NO', 2, NULL, NULL, NULL),
('CSRW06PA', 'PO_NO', 'PO_NO', 'ค่าของ PO_NO', 3, NULL, NULL, NULL),
('CSRW06PB', 'SHOW_SIGN', 'SHOW_SIGN', 'ค่าของ SHOW_SIGN', 1, NULL, NULL, NULL),
('CSRW06PB', 'INVOICE_NO', 'INVOICE_NO', 'ค่าของ INVOICE_NO', 2, NULL, NULL, NULL),
('CSRW06PB', 'PO_NO', 'PO_NO', 'ค่าของ PO_NO', 3, NULL, NULL, NULL),
('PHV01', 'stockDate', 'stockDate', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 1, 'Y', NULL, '31/05/2024'),
('PHV01', 'stockMonth', 'stockMonth', 'เดือนที่ตรวจนับ', 2, 'Y', NULL, '05'),
('PHV01', 'stockYear', 'stockYear', 'ปีที่ตรวจนับ', 3, 'Y', NULL, '2024'),
('PHV02', 'stockDate', 'stockDate', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 1, 'Y', NULL, '31/05/2024'),
('PHV02', 'stockMonth', 'stockMonth', 'เดือนที่ตรวจนับ', 2, 'Y', NULL, '05'),
('PHV02', 'stockYear', 'stockYear', 'ปีที่ตรวจนับ', 3, 'Y', NULL, '2024'),
('PHV03', 'stockDate', 'stockDate', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 1, 'Y', NULL, '31/05/2024'),
('PHV03', 'stockMonth', 'stockMonth', 'เดือนที่ตรวจนับ', 2, 'Y', NULL, '05'),
('PHV03', 'stockYear', 'stockYear', 'ปีที่ตรวจนับ', 3, 'Y', NULL, '2024'),
('PHV04', 'stockDate', 'stockDate', 'วันที่สิ้นสุด (วว/ดด/ปปปป)', 1, 'Y', NULL, '31/05/2024'),
('PHV04', 'stockMonth', 'stockMonth', 'เดือนที่ตรวจนับ', 2, 'Y', NULL, '05'),
('PHV04', 'stockYear', 'stockYear', 'ปีที่ตรวจนับ', 3, 'Y', NULL, '2024');
