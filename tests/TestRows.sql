-- Test rows: patient T1 with three log types, patient T2 with one that T1 does not have.
DELETE FROM PATIENTLOG WHERE PT_NO IN ('T1', 'T2');
INSERT INTO PATIENTLOG (PT_NO, ENTRYDATE, LOGTYPE, ACTIONHEAD, ACTIONWITH, ACTIONREMARKS) VALUES
('T1', '2026-03-01 09:15:00', 'Admission', 'Admitted', 'Ward 3', 'T1 admitted'),
('T1', '2026-03-02 14:30:00', 'Medication', 'Dose given', 'Paracetamol', 'T1 first dose'),
('T1', '2026-03-03 08:00:00', 'Lab', 'Sample taken', 'CBC', 'T1 blood test'),
('T1', '2026-03-04 16:45:00', 'Medication', 'Dose given', 'Ibuprofen', 'T1 second dose'),
('T2', '2026-03-05 10:00:00', 'Discharge', 'Discharged', 'Home', 'T2 went home');
