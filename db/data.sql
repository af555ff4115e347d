-- Sample data: hospital H1 (the one web.config names) and H2.
INSERT INTO PATIENT VALUES ('P1001', 'JOHN MATHEW'), ('P1002', 'MARY O''BRIEN'), ('P1003', 'ANNA JOSEPH');

INSERT INTO USERS VALUES ('U1', 'ADMIN'), ('U2', 'CASHIER');

INSERT INTO DISCOUNTMASTER VALUES
    ('1', 'DV/1', 1500.00, 'C'),
    ('2', 'DV/2', 3200.75, 'R'),
    ('3', 'DV/3', 980.00, 'R'),
    ('4', 'DV/4', 640.00, 'C');

INSERT INTO IPRECEIPT VALUES
    ('11', 'IR/1001', '2026-03-02 10:15', 'H1', 'P1001', '1', 'U1', 250.5, 'Room rent', NULL),
    ('12', 'IR/1002', '2026-03-31 16:40', 'H1', 'P1002', '2', 'U2', 400, 'Pharmacy', 'C'),
    ('13', 'IR/1003', '2026-04-05 09:00', 'H1', 'P1001', '3', 'U1', 120.25, 'Lab', NULL),
    ('21', 'IR/2001', '2026-03-05 11:30', 'H2', 'P1003', '4', 'U2', 60, 'Room rent', NULL);
