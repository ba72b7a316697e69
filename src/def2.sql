-- def2.dat: the sheet label templates. The build turns this script into def2.dat with sqlite3.
-- Sizes in millimetres: MargemSup/MargemLat are the top/side margins of the sheet to the first
-- label, DistVert/DistHor the pitch from one label to the next, Altura/Largura the label size.
-- Text compares ignoring case, as Jet does.
CREATE TABLE tblFabricante (
    Fabricante TEXT COLLATE NOCASE PRIMARY KEY
);
CREATE TABLE tblEtiqueta (
    Codigo TEXT COLLATE NOCASE PRIMARY KEY,
    MargemSup DOUBLE,
    MargemLat DOUBLE,
    DistVert DOUBLE,
    DistHor DOUBLE,
    Altura DOUBLE,
    Largura DOUBLE,
    Colunas INT,
    Fileiras INT,
    Folha TEXT,
    Fabricante TEXT COLLATE NOCASE,
    Orientacao TEXT,
    Sistema INT NOT NULL DEFAULT 0,
    EtiquetaDefault INT NOT NULL DEFAULT 0
);
INSERT INTO tblFabricante VALUES ('Avery'), ('Herma'), ('Pimaco');
INSERT INTO tblEtiqueta (Codigo, MargemSup, MargemLat, DistVert, DistHor, Altura, Largura, Colunas, Fileiras, Folha, Fabricante, Orientacao, Sistema, EtiquetaDefault) VALUES
    ('Avery(R) 5160 Address Label',        12.7,  4.78, 25.4,  69.85,  25.4,  66.68, 3, 10, 'Letter', 'Avery',  'P', 1, 0),
    ('Avery(R) 5161 Address Label',        12.7,  3.96, 25.4,  106.36, 25.4,  101.6, 2, 10, 'Letter', 'Avery',  'P', 1, 0),
    ('Avery(R) 5163 Shipping Label',       12.7,  3.96, 50.8,  106.36, 50.8,  101.6, 2, 5,  'Letter', 'Avery',  'P', 1, 0),
    ('Avery(R) 5167 Return Address Label', 12.7,  7.14, 12.7,  52.4,   12.7,  44.45, 4, 20, 'Letter', 'Avery',  'P', 1, 0),
    ('Avery(R) 8257 Mailing Label',        15.88, 9.53, 25.4,  69.85,  19.05, 57.15, 3, 10, 'Letter', 'Avery',  'P', 1, 1),
    ('Avery(R) L7160 Address Label',       15.15, 7.2,  38.1,  66.04,  38.1,  63.5,  3, 7,  'A4',     'Avery',  'P', 1, 0),
    ('Avery(R) L7163 Address Label',       15.15, 4.67, 38.1,  101.6,  38.1,  99.06, 2, 7,  'A4',     'Avery',  'P', 1, 0),
    ('Avery(R) L7651 Mini Address Label',  10.9,  4.67, 21.17, 40.64,  21.17, 38.1,  5, 13, 'A4',     'Avery',  'P', 1, 0),
    ('Herma 4347 SuperPrint Label',        15.15, 7.21, 29.63, 66.04,  29.63, 63.5,  3, 9,  'A4',     'Herma',  'P', 1, 1),
    ('Herma 8608 A5 Label',                15.0,  7.21, 29.63, 66.04,  29.63, 63.5,  3, 4,  'A5',     'Herma',  'L', 1, 0),
    ('Pimaco 6180 Address Label',          12.7,  4.78, 25.4,  69.85,  25.4,  66.68, 3, 10, 'Letter', 'Pimaco', 'P', 1, 1),
    ('Pimaco 6181 Address Label',          12.7,  3.96, 25.4,  106.36, 25.4,  101.6, 2, 10, 'Letter', 'Pimaco', 'P', 1, 0),
    ('Pimaco 6183 Shipping Label',         12.7,  3.96, 50.8,  106.36, 50.8,  101.6, 2, 5,  'Letter', 'Pimaco', 'P', 1, 0);
