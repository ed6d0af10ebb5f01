' Stand-in for the bank's help-desk web service client (fund transfer part): saves, lists, loads
' and cancels standing instructions in the site's StandingInstruction tables.
Imports System.Data
Imports MySqlConnector

Namespace MelleLio.WsHelpDesk.Proxy
    Public Class FundTransferClient
        ''' <summary>
        ''' mode 1 saves a new instruction of the debit account and makes its schedule; 0 lists
        ''' the instructions of the client userOrClientId; 2 loads one with its schedule; 3 cancels
        ''' its schedule from the stop date.
        ''' </summary>
        Public Function SaveLoadSI(ByVal debitAccountNo As String, ByVal creditAccountNo As String, ByVal creditAccountName As String,
                                   ByVal executionDate As Date, ByVal frequency As Integer, ByVal period As Integer, ByVal amount As Decimal,
                                   ByVal remarks As String, ByVal userOrClientId As Integer, ByVal standingInstructionId As Integer,
                                   ByVal stopDate As Date, ByVal mode As Integer) As DataSet
            Using connection = WsDatabase.Open()
                Select Case mode
                    Case 0
                        Dim ds As New DataSet()
                        WsDatabase.Fill(ds, "StandingInstruction", WsDatabase.Command(connection,
                            "SELECT StandingInstructionId FROM StandingInstruction WHERE ClientId = @clientId" &
                            " ORDER BY StandingInstructionId", "@clientId", userOrClientId))
                        Return ds
                    Case 1
                        Return Save(connection, debitAccountNo, creditAccountNo, creditAccountName, executionDate, frequency,
                                    period, amount, remarks, userOrClientId)
                    Case 2
                        Return Load(connection, standingInstructionId, userOrClientId)
                    Case 3
                        Dim changed As Integer = WsDatabase.Command(connection,
                            "UPDATE StandingInstruction SET StopDate = @stopDate, StopRemarks = @remarks" &
                            " WHERE StandingInstructionId = @id AND ClientId = @clientId",
                            "@stopDate", stopDate, "@remarks", remarks, "@id", standingInstructionId, "@clientId", userOrClientId).ExecuteNonQuery()
                        If changed = 0 Then
                            Throw New ApplicationException("Standing instruction not found.")
                        End If
                        WsDatabase.Command(connection,
                            "UPDATE StandingInstructionSchedule SET Status = 'Cancelled' WHERE StandingInstructionId = @id" &
                            " AND ScheduleExecutionDate >= @stopDate AND ExecutedFlag = FALSE",
                            "@id", standingInstructionId, "@stopDate", stopDate).ExecuteNonQuery()
                        Return Load(connection, standingInstructionId, userOrClientId)
                    Case Else
                        Throw New ApplicationException("Unknown standing instruction operation.")
                End Select
            End Using
        End Function

        Private Function Save(ByVal connection As MySqlConnection, ByVal debitAccountNo As String, ByVal creditAccountNo As String,
                              ByVal creditAccountName As String, ByVal executionDate As Date, ByVal frequency As Integer,
                              ByVal period As Integer, ByVal amount As Decimal, ByVal remarks As String, ByVal userId As Integer) As DataSet
            Dim clientId As Object = WsDatabase.Command(connection,
                "SELECT ClientId FROM ws_Account WHERE LPAD(AccountId, 15, '0') = @debitAccountNo",
                "@debitAccountNo", debitAccountNo).ExecuteScalar()
            If clientId Is Nothing Then
                Throw New ApplicationException("Debit account " & debitAccountNo & " is not known.")
            End If
            If period < 1 Then
                Throw New ApplicationException("Execution period must be at least 1.")
            End If
            Dim executions(period - 1) As Date
            For i As Integer = 0 To period - 1
                Select Case frequency
                    Case 1001 : executions(i) = executionDate.AddDays(i)
                    Case 71 : executions(i) = executionDate.AddDays(7 * i)
                    Case 72 : executions(i) = executionDate.AddMonths(i)
                    Case 73 : executions(i) = executionDate.AddMonths(3 * i)
                    Case 74 : executions(i) = executionDate.AddYears(i)
                    Case Else : Throw New ApplicationException("Unknown execution frequency.")
                End Select
            Next

            Dim id As Integer
            Using transaction = connection.BeginTransaction()
                Dim insert = WsDatabase.Command(connection,
                    "INSERT INTO StandingInstruction (ClientId, DebitAccountNo, CreditAccountNo, CreditAccountName, ExecutionDate," &
                    " ExecutionPeriod, ExecutionFrequency, TransferAmount, Remarks, CreatedBy) VALUES (@clientId, @debitAccountNo," &
                    " @creditAccountNo, @creditAccountName, @executionDate, @period, @frequency, @amount, @remarks, @userId)",
                    "@clientId", clientId, "@debitAccountNo", debitAccountNo, "@creditAccountNo", creditAccountNo,
                    "@creditAccountName", creditAccountName, "@executionDate", executionDate, "@period", period,
                    "@frequency", frequency, "@amount", amount, "@remarks", remarks, "@userId", userId)
                insert.Transaction = transaction
                insert.ExecuteNonQuery()
                id = CInt(insert.LastInsertedId)
                For i As Integer = 0 To period - 1
                    Dim row = WsDatabase.Command(connection,
                        "INSERT INTO StandingInstructionSchedule (StandingInstructionId, SerialNumber, ScheduleExecutionDate)" &
                        " VALUES (@id, @serialNumber, @date)", "@id", id, "@serialNumber", i + 1, "@date", executions(i))
                    row.Transaction = transaction
                    row.ExecuteNonQuery()
                Next
                transaction.Commit()
            End Using
            Return Load(connection, id, CInt(clientId))
        End Function

        ''' <summary>
        ''' The client's instruction in table 0 and its schedule in table 1.
        ''' </summary>
        Private Function Load(ByVal connection As MySqlConnection, ByVal id As Integer, ByVal clientId As Integer) As DataSet
            Dim ds As New DataSet()
            WsDatabase.Fill(ds, "StandingInstruction", WsDatabase.Command(connection,
                "SELECT StandingInstructionId, CreditAccountNo, CreditAccountName, ExecutionDate, ExecutionPeriod," &
                " ExecutionFrequency, TransferAmount, Remarks, DebitAccountNo FROM StandingInstruction" &
                " WHERE StandingInstructionId = @id AND ClientId = @clientId", "@id", id, "@clientId", clientId))
            WsDatabase.Fill(ds, "Schedule", WsDatabase.Command(connection,
                "SELECT s.SerialNumber, s.ScheduleExecutionDate, s.ExecutedFlag, s.CreditTransactionId, s.DebitTransactionId, s.Status" &
                " FROM StandingInstructionSchedule s JOIN StandingInstruction i ON i.StandingInstructionId = s.StandingInstructionId" &
                " WHERE s.StandingInstructionId = @id AND i.ClientId = @clientId ORDER BY s.SerialNumber", "@id", id, "@clientId", clientId))
            Return ds
        End Function
    End Class
End Namespace
