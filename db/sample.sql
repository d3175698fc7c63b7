-- Sample data for the jobs: OU01 may still enter opening stock, OU02's monthly stock is processed.
INSERT INTO hospitalsettings VALUES (2, 0);

INSERT INTO outlet VALUES
    ('OU01', 'Main Pharmacy', 'HO01', NULL),
    ('OU02', 'Ward Store', 'HO01', DATE '2026-11-30');

INSERT INTO medcategory VALUES ('C01', 'Tablets', 'Y'), ('C02', 'Surgicals', 'N');
INSERT INTO medgroup VALUES ('G01', 'Analgesics'), ('G02', 'Antibiotics'), ('G03', 'Dressings');

INSERT INTO item VALUES
    ('I001', 'Paracetamol 500mg Tab', 'C01', 'G01', 10, 10, 'B', 'B', 100, 150, 150, 'Y', 10, 'N'),
    ('I002', 'Amoxicillin 250mg Cap', 'C01', 'G02', 5, 10, 'P', 'P', 50, 60, 60, 'N', 0, 'N'),
    ('I003', 'Cotton Roll 100g', 'C02', 'G03', 1, 1, 'N', 'N', 40, 55, 55, 'N', 0, 'Y');

INSERT INTO supplier VALUES
    ('S01', 'Apex Pharma Distributors'),
    ('S02', 'Medline & Co'),
    ('S03', 'O''Brien Surgicals'),
    ('S04', 'Care 100% Supplies');

INSERT INTO tax VALUES
    ('T01', 'GST 5%', 5, 5, 5, 'GST5', 'N'),
    ('T02', 'GST 12% Medicines', 12, 12, 12, 'GST12', 'N'),
    ('T03', 'Exempt', 0, 0, 0, 'EX', 'Y');

-- I001's saved opening document in OU01; batch B1001 has since moved from 100 to 60.
INSERT INTO openinghdr VALUES ('OP1', 'O', DATE '2026-04-01', 'I001', 'OU01', 'HO01', 'ItemMaster');
SELECT setval('openingdoc_seq', 1);
INSERT INTO openingdtl VALUES
    ('OP1', 1, 'S01', 'B1001', DATE '2028-06-30', 'T01', 100, 'N', 1, 'N', 1.5, 1.5),
    ('OP1', 2, 'S02', 'B1002', DATE '2028-12-31', 'T01', 50, 'N', 1, 'N', 1.5, 1.5);
INSERT INTO batchstock VALUES
    ('OU01', 'I001', 'B1001', DATE '2028-06-30', 'S01', 1, 1.5, 60, 0, 'OP1', 1),
    ('OU01', 'I001', 'B1002', DATE '2028-12-31', 'S02', 1, 1.5, 50, 0, 'OP1', 2);
