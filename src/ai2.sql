-- ai2.dat: the GS1 application identifiers that EAN 128 (GS1-128) data is checked against. The
-- build turns this script into ai2.dat with sqlite3. Four-digit AIs other than 7001-7004,
-- 8001-8008, 8018, 8020, 8100-8102 and 8110 are looked up by their first three digits (3102 as 310).
-- Variavel 0: exactly Comprimento characters of data, 1: up to Comprimento. TipoDado 0: digits only,
-- 1: any text. UsarFnc1 1: the field is not of predefined length, so FNC1 ends it when more follows.
CREATE TABLE tblAi (
    Ai TEXT PRIMARY KEY,
    Variavel INT,
    Comprimento INT,
    TipoDado INT,
    UsarFnc1 INT
);
INSERT INTO tblAi (Ai, Variavel, Comprimento, TipoDado, UsarFnc1) VALUES
    ('00', 0, 18, 0, 0),    -- SSCC
    ('01', 0, 14, 0, 0),    -- GTIN
    ('02', 0, 14, 0, 0),    -- GTIN of contained trade items
    ('10', 1, 20, 1, 1),    -- Batch or lot number
    ('11', 0, 6, 0, 0),     -- Production date
    ('12', 0, 6, 0, 0),     -- Due date
    ('13', 0, 6, 0, 0),     -- Packaging date
    ('15', 0, 6, 0, 0),     -- Best before date
    ('16', 0, 6, 0, 0),     -- Sell by date
    ('17', 0, 6, 0, 0),     -- Expiration date
    ('20', 0, 2, 0, 0),     -- Variant number
    ('21', 1, 20, 1, 1),    -- Serial number
    ('22', 1, 20, 1, 1),    -- Consumer product variant
    ('240', 1, 30, 1, 1),   -- Additional product identification
    ('241', 1, 30, 1, 1),   -- Customer part number
    ('242', 1, 6, 0, 1),    -- Made-to-order variation number
    ('243', 1, 20, 1, 1),   -- Packaging component number
    ('250', 1, 30, 1, 1),   -- Secondary serial number
    ('251', 1, 30, 1, 1),   -- Reference to source entity
    ('253', 1, 30, 1, 1),   -- GDTI
    ('254', 1, 20, 1, 1),   -- GLN extension component
    ('255', 1, 25, 0, 1),   -- GCN
    ('30', 1, 8, 0, 1),     -- Variable count
    ('310', 0, 6, 0, 0),    -- Net weight, kg (n decimals)
    ('311', 0, 6, 0, 0),    -- Length, m (n decimals)
    ('312', 0, 6, 0, 0),    -- Width, m (n decimals)
    ('313', 0, 6, 0, 0),    -- Depth, m (n decimals)
    ('314', 0, 6, 0, 0),    -- Area, m2 (n decimals)
    ('315', 0, 6, 0, 0),    -- Net volume, l (n decimals)
    ('316', 0, 6, 0, 0),    -- Net volume, m3 (n decimals)
    ('320', 0, 6, 0, 0),    -- Net weight, lb (n decimals)
    ('321', 0, 6, 0, 0),    -- Length, in (n decimals)
    ('322', 0, 6, 0, 0),    -- Length, ft (n decimals)
    ('323', 0, 6, 0, 0),    -- Length, yd (n decimals)
    ('324', 0, 6, 0, 0),    -- Width, in (n decimals)
    ('325', 0, 6, 0, 0),    -- Width, ft (n decimals)
    ('326', 0, 6, 0, 0),    -- Width, yd (n decimals)
    ('327', 0, 6, 0, 0),    -- Depth, in (n decimals)
    ('328', 0, 6, 0, 0),    -- Depth, ft (n decimals)
    ('329', 0, 6, 0, 0),    -- Depth, yd (n decimals)
    ('330', 0, 6, 0, 0),    -- Gross weight, kg (n decimals)
    ('331', 0, 6, 0, 0),    -- Length, m, logistics (n decimals)
    ('332', 0, 6, 0, 0),    -- Width, m, logistics (n decimals)
    ('333', 0, 6, 0, 0),    -- Depth, m, logistics (n decimals)
    ('334', 0, 6, 0, 0),    -- Area, m2, logistics (n decimals)
    ('335', 0, 6, 0, 0),    -- Gross volume, l (n decimals)
    ('336', 0, 6, 0, 0),    -- Gross volume, m3 (n decimals)
    ('337', 0, 6, 0, 0),    -- Kilograms per square metre (n decimals)
    ('340', 0, 6, 0, 0),    -- Gross weight, lb (n decimals)
    ('341', 0, 6, 0, 0),    -- Length, in, logistics (n decimals)
    ('342', 0, 6, 0, 0),    -- Length, ft, logistics (n decimals)
    ('343', 0, 6, 0, 0),    -- Length, yd, logistics (n decimals)
    ('344', 0, 6, 0, 0),    -- Width, in, logistics (n decimals)
    ('345', 0, 6, 0, 0),    -- Width, ft, logistics (n decimals)
    ('346', 0, 6, 0, 0),    -- Width, yd, logistics (n decimals)
    ('347', 0, 6, 0, 0),    -- Depth, in, logistics (n decimals)
    ('348', 0, 6, 0, 0),    -- Depth, ft, logistics (n decimals)
    ('349', 0, 6, 0, 0),    -- Depth, yd, logistics (n decimals)
    ('350', 0, 6, 0, 0),    -- Area, in2 (n decimals)
    ('351', 0, 6, 0, 0),    -- Area, ft2 (n decimals)
    ('352', 0, 6, 0, 0),    -- Area, yd2 (n decimals)
    ('353', 0, 6, 0, 0),    -- Area, in2, logistics (n decimals)
    ('354', 0, 6, 0, 0),    -- Area, ft2, logistics (n decimals)
    ('355', 0, 6, 0, 0),    -- Area, yd2, logistics (n decimals)
    ('356', 0, 6, 0, 0),    -- Net weight, troy oz (n decimals)
    ('357', 0, 6, 0, 0),    -- Net volume, oz (n decimals)
    ('360', 0, 6, 0, 0),    -- Net volume, qt (n decimals)
    ('361', 0, 6, 0, 0),    -- Net volume, gal (n decimals)
    ('362', 0, 6, 0, 0),    -- Gross volume, qt (n decimals)
    ('363', 0, 6, 0, 0),    -- Gross volume, gal (n decimals)
    ('364', 0, 6, 0, 0),    -- Net volume, in3 (n decimals)
    ('365', 0, 6, 0, 0),    -- Net volume, ft3 (n decimals)
    ('366', 0, 6, 0, 0),    -- Net volume, yd3 (n decimals)
    ('367', 0, 6, 0, 0),    -- Gross volume, in3 (n decimals)
    ('368', 0, 6, 0, 0),    -- Gross volume, ft3 (n decimals)
    ('369', 0, 6, 0, 0),    -- Gross volume, yd3 (n decimals)
    ('37', 1, 8, 0, 1),     -- Count of trade items
    ('390', 1, 15, 0, 1),   -- Amount payable, local currency (n decimals)
    ('391', 1, 18, 0, 1),   -- Amount payable with ISO currency code (n decimals)
    ('392', 1, 15, 0, 1),   -- Amount payable, single monetary area (n decimals)
    ('393', 1, 18, 0, 1),   -- Amount payable, single item with ISO currency code (n decimals)
    ('394', 0, 4, 0, 1),    -- Percentage discount of a coupon (n decimals)
    ('400', 1, 30, 1, 1),   -- Customer's purchase order number
    ('401', 1, 30, 1, 1),   -- GINC
    ('402', 0, 17, 0, 1),   -- GSIN
    ('403', 1, 30, 1, 1),   -- Routing code
    ('410', 0, 13, 0, 0),   -- Ship to GLN
    ('411', 0, 13, 0, 0),   -- Bill to GLN
    ('412', 0, 13, 0, 0),   -- Purchased from GLN
    ('413', 0, 13, 0, 0),   -- Ship for GLN
    ('414', 0, 13, 0, 0),   -- Identification of a physical location GLN
    ('415', 0, 13, 0, 0),   -- GLN of the invoicing party
    ('416', 0, 13, 0, 0),   -- GLN of the production or service location
    ('420', 1, 20, 1, 1),   -- Ship to postal code
    ('421', 1, 12, 1, 1),   -- Ship to postal code with ISO country code
    ('422', 0, 3, 0, 1),    -- Country of origin
    ('423', 1, 15, 0, 1),   -- Country of initial processing
    ('424', 0, 3, 0, 1),    -- Country of processing
    ('425', 1, 15, 0, 1),   -- Country of disassembly
    ('426', 0, 3, 0, 1),    -- Country covering full process chain
    ('7001', 0, 13, 0, 1),  -- NATO stock number
    ('7002', 1, 30, 1, 1),  -- UN/ECE meat carcasses and cuts classification
    ('7003', 0, 10, 0, 1),  -- Expiration date and time
    ('7004', 1, 4, 0, 1),   -- Active potency
    ('703', 1, 30, 1, 1),   -- Approval number of processor with ISO country code (703s)
    ('8001', 0, 14, 0, 1),  -- Roll products
    ('8002', 1, 20, 1, 1),  -- Cellular mobile telephone identifier
    ('8003', 1, 30, 1, 1),  -- GRAI
    ('8004', 1, 30, 1, 1),  -- GIAI
    ('8005', 0, 6, 0, 1),   -- Price per unit of measure
    ('8006', 0, 18, 0, 1),  -- ITIP
    ('8007', 1, 34, 1, 1),  -- IBAN
    ('8008', 1, 12, 0, 1),  -- Date and time of production
    ('8018', 0, 18, 0, 1),  -- GSRN
    ('8020', 1, 25, 1, 1),  -- Payment slip reference number
    ('8100', 0, 6, 0, 1),   -- Coupon extended code
    ('8101', 0, 10, 0, 1),  -- Coupon extended code
    ('8102', 0, 2, 0, 1),   -- Coupon extended code
    ('8110', 1, 70, 1, 1),  -- Coupon code identification for use in North America
    ('90', 1, 30, 1, 1),    -- Information mutually agreed between trading partners
    ('91', 1, 90, 1, 1),    -- Company internal information
    ('92', 1, 90, 1, 1),    -- Company internal information
    ('93', 1, 90, 1, 1),    -- Company internal information
    ('94', 1, 90, 1, 1),    -- Company internal information
    ('95', 1, 90, 1, 1),    -- Company internal information
    ('96', 1, 90, 1, 1),    -- Company internal information
    ('97', 1, 90, 1, 1),    -- Company internal information
    ('98', 1, 90, 1, 1),    -- Company internal information
    ('99', 1, 90, 1, 1);    -- Company internal information
