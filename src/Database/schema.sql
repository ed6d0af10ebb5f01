-- The Standing Instruction page's schema: the execution frequency codes, the standing
-- instructions with their schedules, and the procedures that the page calls.

CREATE TABLE b_Code (
    CodeId INT NOT NULL PRIMARY KEY,
    Description VARCHAR(100) NOT NULL
);

INSERT INTO b_Code (CodeId, Description) VALUES
    (1001, 'Daily'), (71, 'Weekly'), (72, 'Monthly'), (73, 'Quarterly'), (74, 'Yearly');

CREATE TABLE StandingInstruction (
    StandingInstructionId INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    ClientId INT NULL,
    DebitAccountNo VARCHAR(15) NOT NULL,
    CreditAccountNo VARCHAR(50) NOT NULL,
    CreditAccountName VARCHAR(100) NULL,
    ExecutionDate DATE NOT NULL,
    ExecutionPeriod INT NOT NULL,
    ExecutionFrequency INT NOT NULL,
    TransferAmount DECIMAL(18, 2) NOT NULL,
    Remarks VARCHAR(100) NULL,
    StopDate DATE NULL,
    StopRemarks VARCHAR(100) NULL,
    CreatedBy INT NULL,
    FOREIGN KEY (ExecutionFrequency) REFERENCES b_Code (CodeId)
);

CREATE TABLE StandingInstructionSchedule (
    StandingInstructionId INT NOT NULL,
    SerialNumber INT NOT NULL,
    ScheduleExecutionDate DATE NOT NULL,
    ExecutedFlag BOOLEAN NOT NULL DEFAULT FALSE,
    CreditTransactionId BIGINT NULL,
    DebitTransactionId BIGINT NULL,
    Status VARCHAR(20) NOT NULL DEFAULT 'Pending',
    PRIMARY KEY (StandingInstructionId, SerialNumber),
    FOREIGN KEY (StandingInstructionId) REFERENCES StandingInstruction (StandingInstructionId)
        ON DELETE CASCADE
);

DELIMITER //

CREATE PROCEDURE pr_x_GetDataForStandingInstruction(
    IN p_standingInstructionId INT, IN p_Mode INT, OUT error VARCHAR(200))
BEGIN
    IF NOT EXISTS (SELECT 1 FROM StandingInstruction
                   WHERE StandingInstructionId = p_standingInstructionId) THEN
        SET error = 'Standing instruction not found.';
    ELSE
        SET error = '';
        SELECT SerialNumber, ScheduleExecutionDate, ExecutedFlag, CreditTransactionId,
               DebitTransactionId, Status
        FROM StandingInstructionSchedule
        WHERE StandingInstructionId = p_standingInstructionId
        ORDER BY SerialNumber;
    END IF;
END//

CREATE PROCEDURE pr_hd_SaveStandingInstruction(
    IN p_standingInstructionId INT, IN p_CreditAccountno VARCHAR(50),
    IN p_CreditAccountName VARCHAR(100), IN p_DebitAccountNo VARCHAR(15), IN p_ExecutionDate DATE,
    IN p_ExecutionFeq INT, IN p_TrasferAmt DECIMAL(18, 2), IN p_ExecutionPeriod INT,
    IN p_Remarks VARCHAR(100), IN p_UserId INT, OUT error VARCHAR(200))
BEGIN
    SET error = '';
    IF p_standingInstructionId IS NULL THEN
        INSERT INTO StandingInstruction (DebitAccountNo, CreditAccountNo, CreditAccountName,
            ExecutionDate, ExecutionPeriod, ExecutionFrequency, TransferAmount, Remarks, CreatedBy)
        VALUES (p_DebitAccountNo, p_CreditAccountno, p_CreditAccountName, p_ExecutionDate,
            p_ExecutionPeriod, p_ExecutionFeq, p_TrasferAmt, p_Remarks, p_UserId);
    ELSE
        UPDATE StandingInstruction
        SET DebitAccountNo = p_DebitAccountNo, CreditAccountNo = p_CreditAccountno,
            CreditAccountName = p_CreditAccountName, ExecutionDate = p_ExecutionDate,
            ExecutionPeriod = p_ExecutionPeriod, ExecutionFrequency = p_ExecutionFeq,
            TransferAmount = p_TrasferAmt, Remarks = p_Remarks
        WHERE StandingInstructionId = p_standingInstructionId;
        IF ROW_COUNT() = 0 THEN
            SET error = 'Standing instruction not found.';
        END IF;
    END IF;
END//

CREATE PROCEDURE pr_x_siDelete(IN p_standingInstructionId INT, OUT error VARCHAR(200))
BEGIN
    DELETE FROM StandingInstruction WHERE StandingInstructionId = p_standingInstructionId;
    IF ROW_COUNT() = 0 THEN
        SET error = 'Standing instruction not found.';
    ELSE
        SET error = '';
    END IF;
END//

DELIMITER ;
