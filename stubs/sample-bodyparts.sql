-- Sample data: a handful of body parts standing in for a practice's own list (name, Konica
-- abbreviation, DR-Factory code, shown in the main window).
INSERT INTO tblBodypart VALUES ('Thorax', 'THX', 'DRF-101', TRUE);
INSERT INTO tblBodypart VALUES ('Knie links', 'KNL', 'DRF-201', TRUE);
INSERT INTO tblBodypart VALUES ('Knie rechts', 'KNR', 'DRF-202', TRUE);
INSERT INTO tblBodypart VALUES ('Hand links', 'HDL', 'DRF-301', TRUE);
INSERT INTO tblBodypart VALUES ('Hand rechts', 'HDR', 'DRF-302', FALSE);
INSERT INTO tblBodypart VALUES ('Schädel', 'SCH', 'DRF-401', FALSE);
INSERT INTO tblBodypart VALUES ('Becken', 'BEC', 'DRF-501', TRUE);
