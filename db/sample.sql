-- Sample data; running it again puts the database back as it was.
TRUNCATE hospital, patient, mrd_patient_message, package, ip_admission, discharge_bill, ip_bill_item, patient_package RESTART IDENTITY;

INSERT INTO hospital VALUES ('H00', 'Town Clinic', 2), ('H01', 'City General Hospital', 3);

INSERT INTO package VALUES
    ('PK01', 'Appendectomy Package', 15000),
    ('PK02', 'Normal Delivery Package', 12000.5),
    ('PK03', 'Cataract Surgery Package', 8000),
    ('PK04', 'Knee Replacement Package', 150000);

INSERT INTO patient VALUES
    ('PT0001', 'Mr.', 'RAVI kumar', '12 Lake Road', 'Ward 4', 'Kochi', 'Kerala', '45 Y'),
    ('PT0002', 'Mrs.', 'sita menon', '3 Hill Street', '', 'Thrissur', 'Kerala', '38 Y'),
    ('PT0003', 'Mr.', 'arun das', '7 Beach Road', '', 'Kollam', 'Kerala', '60 Y'),
    ('PT0004', 'Ms.', 'meera nair', '21 Temple Road', '', 'Kottayam', 'Kerala', '29 Y'),
    ('PT0005', 'Mr.', 'john mathew', '5 Church Lane', '', 'Alappuzha', 'Kerala', '52 Y'),
    ('PT0006', 'Mrs.', 'lakshmi pillai', '9 Market Road', '', 'Kannur', 'Kerala', '41 Y');

INSERT INTO mrd_patient_message VALUES ('PT0002', 'File held by MRD: contact records department');

INSERT INTO ip_admission VALUES
    ('IP26000001', 'PT0001', 'H01', '2026-10-01 09:30', '2026-10-20 11:00', 'B-101', 'General Ward', 'Dr. Thomas', 'Y', 'PK01'),
    ('IP26000002', 'PT0003', 'H01', '2026-11-25 08:00', NULL, 'B-102', 'General Ward', 'Dr. Thomas', 'Y', 'PK01'),
    ('IP26000003', 'PT0004', 'H01', '2026-09-05 10:00', '2026-09-12 10:00', 'C-201', 'Private Room', 'Dr. Varghese', 'Y', 'PK03'),
    ('IP26000004', 'PT0005', 'H01', '2026-08-10 07:45', '2026-08-15 16:00', 'C-202', 'Private Room', 'Dr. Varghese', 'N', NULL),
    ('IP26000005', 'PT0006', 'H01', '2026-11-01 12:00', '2026-11-10 12:00', 'D-301', 'Deluxe Room', 'Dr. Anand', 'Y', 'PK04');

INSERT INTO discharge_bill (ipno) VALUES ('IP26000003');

INSERT INTO patient_package VALUES
    ('IP26000001', 'PT0001', 'PK02', '2026-10-01', 5, '2026-10-05', 12000.5),
    ('IP26000001', 'PT0001', 'PK03', '2026-10-06', 5, '2026-10-10', 8000);

INSERT INTO ip_bill_item VALUES
    ('IP26000001', 'Labour room charges', 3500, 'PK02'),
    ('IP26000001', 'Pharmacy', 1200, NULL);
