-- Stand-in data of the bank's help-desk web service: its users and accounts, and the signed-in
-- client's standing instructions (loaded after src/Database/schema.sql).

CREATE TABLE ws_User (
    UserId INT NOT NULL PRIMARY KEY,
    ClientId INT NOT NULL
);

CREATE TABLE ws_Account (
    AccountId INT NOT NULL PRIMARY KEY,
    ClientId INT NOT NULL,
    Head VARCHAR(50) NOT NULL,
    AccountTypeCode INT NOT NULL,
    Balance DECIMAL(18, 2) NOT NULL
);

INSERT INTO ws_User (UserId, ClientId) VALUES (7, 501), (8, 502);

INSERT INTO ws_Account (AccountId, ClientId, Head, AccountTypeCode, Balance) VALUES
    (1001, 501, 'SAVINGS', 78, 25000.00),
    (1002, 501, 'CURRENT', 79, 1250.50),
    (1003, 501, 'FIXED DEPOSIT', 80, 100000.00),
    (2001, 502, 'SAVINGS', 78, 300.00);

INSERT INTO StandingInstruction (StandingInstructionId, ClientId, DebitAccountNo, CreditAccountNo,
    CreditAccountName, ExecutionDate, ExecutionPeriod, ExecutionFrequency, TransferAmount, Remarks,
    CreatedBy) VALUES
    (1, 501, '000000000001001', '123456789', 'Asha Rao', '2026-10-01', 4, 72, 1500.00, 'House rent', 7),
    (2, 501, '000000000001002', '987654321', 'Ravi Menon', '2026-12-01', 8, 71, 200.00, 'Tuition fee', 7),
    (3, 501, '000000000001001', '555000111', 'Kiran Shah', '2026-07-15', 7, 72, 800.00, 'Insurance premium', 7);

INSERT INTO StandingInstructionSchedule (StandingInstructionId, SerialNumber, ScheduleExecutionDate,
    ExecutedFlag, CreditTransactionId, DebitTransactionId, Status) VALUES
    (1, 1, '2026-10-01', TRUE, 50001, 60001, 'Success'),
    (1, 2, '2026-11-01', TRUE, 50002, 60002, 'Success'),
    (1, 3, '2026-12-01', FALSE, NULL, NULL, 'In Process'),
    (1, 4, '2027-01-01', FALSE, NULL, NULL, 'Pending'),
    (2, 1, '2026-12-01', TRUE, 50003, 60003, 'Success'),
    (2, 2, '2026-12-08', TRUE, 50004, 60004, 'Success'),
    (2, 3, '2026-12-15', FALSE, NULL, NULL, 'Pending'),
    (2, 4, '2026-12-22', FALSE, NULL, NULL, 'Pending'),
    (2, 5, '2026-12-29', FALSE, NULL, NULL, 'Pending'),
    (2, 6, '2027-01-05', FALSE, NULL, NULL, 'Pending'),
    (2, 7, '2027-01-12', FALSE, NULL, NULL, 'Pending'),
    (2, 8, '2027-01-19', FALSE, NULL, NULL, 'Pending'),
    (3, 1, '2026-07-15', TRUE, 50005, 60005, 'Success'),
    (3, 2, '2026-08-15', TRUE, 50006, 60006, 'Success'),
    (3, 3, '2026-09-15', TRUE, 50007, 60007, 'Success'),
    (3, 4, '2026-10-15', TRUE, 50008, 60008, 'Success'),
    (3, 5, '2026-11-15', TRUE, 50009, 60009, 'Success'),
    (3, 6, '2026-12-15', FALSE, NULL, NULL, 'In Process'),
    (3, 7, '2027-01-15', FALSE, NULL, NULL, 'Pending');
