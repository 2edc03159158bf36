-- The body part list that the main window shows (f_Show) and writes to the result files.
CREATE TABLE tblBodypart (f_Name TEXT, f_Konica TEXT, f_Factory TEXT, f_Show BOOLEAN);
