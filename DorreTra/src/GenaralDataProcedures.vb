Imports DorreTra.DeclarationAndConnect
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports CrystalDecisions.Shared
''' <summary>
''' Shared data routines used by the accounting screens. They cover voucher numbering, rebuilding
''' opening and group balances, database backup, compaction and purge, duplicate and date checks,
''' and printing or e-mailing bills, vouchers and cheques through the shared report object gRpt.
''' Most routines open the shared connection db through Connect or gClsDA, run one query, and close
''' it again before the next, so each reader must be closed before the connection is reused.
''' GenAllAbop calls GetOpBal once per account, and BillPrinting hands its exported PDF to
''' SendEmailMessage, which checks the address with ValidateEmailAddress. The balance routines store
''' their results in Acm columns (TempAbop, ClosingBal, PDCAmt) and in groupmst.Balance rather than
''' returning them.
''' </summary>
Module GenaralDataProcedures

    ''' <summary>
    ''' Returns the next voucher number for a type inside the caller's transaction: one more than
    ''' the highest vno already stored, or 0 after an error. Types JV, PV, RV and RQ are numbered
    ''' from Trn and all others from Sale1. Only SB and S1 restart each financial year; every other
    ''' type keeps counting across years.
    ''' </summary>
    Function GenVno(ByVal LVtype As String, ByVal Ldate As Date, ByVal LSQLTran As SqlTransaction) As Long
        ' ** Use this function to generate Vno For Bill,Voucher & Receipt
        On Error GoTo GenVNoError

        GenVno = 1

        Dim LFYear As Integer
        Dim QueryStr As String, LReader As SqlDataReader

        QueryStr = "select max(vno) from " & IIf(LVtype = "JV" Or LVtype = "PV" Or LVtype = "RV" Or LVtype = "RQ", "Trn", "Sale1") & " where vtype='" & LVtype & "'"

        If LVtype = "SB" Or LVtype = "S1" Then
            LFYear = FinancialYear(Ldate)
            ' Limits SB and S1 to April 1 of the year FinancialYear returns through March 31 of
            ' the next year. The bounds are written as mm/dd/yyyy text, so the server must read
            ' these literals month-first.
            QueryStr = QueryStr & " and vdt between '04/01/" & LFYear & "' and '03/31/" & LFYear + 1 & "'"
        End If

        LReader = gClsDA.GetRecords(QueryStr, LSQLTran)

        While LReader.Read()
            ' max() always returns one row. When no vno exists it is NULL, Val of its text gives
            ' 0, and the result is 1.
            GenVno = Val(LReader.Item(0).ToString) + 1
        End While

        LReader.Close()
        ' S1 bills start at 1501 in each financial year instead of 1; later numbers then continue
        ' from the stored maximum.
        If LVtype = "S1" And GenVno = 1 Then GenVno = 1501
        Exit Function
' Any runtime error shows its message, closes the reader if one was opened and returns 0, so
' callers must treat 0 as failure.
GenVNoError:
        MsgBox(Err.Number & " " & Err.Description & " From GenVno")
        If LReader IsNot Nothing Then LReader.Close()
        GenVno = 0
        Exit Function

    End Function

    ''' <summary>
    ''' Steps back the Vnomst counter for a voucher type and financial year by one, inside the
    ''' caller's transaction. The delete runs afterwards so that a counter reaching 0 is removed; it
    ''' removes rows of every type that are at 0, not just this one.
    ''' </summary>
    Sub ResetVnoMst(ByVal LVtype As String, ByVal LDate As Date, ByVal LSQLTrans As SqlTransaction)
        gClsDA.InsertUpdateDeleteRecord("update Vnomst set Vno = Vno -1 where Vtype = '" & LVtype & "' and [Year] = " & FinancialYear(LDate), LSQLTrans)
        gClsDA.InsertUpdateDeleteRecord("delete from Vnomst where Vno = 0", LSQLTrans)
    End Sub

    ''' <summary>
    ''' Returns an account's balance as of LDate, with debits positive: the Acm opening amount plus
    ''' the signed sum of Trn entries dated before LDate. With LCustSuppLedger set and LAcno -1 or
    ''' -2, the figure covers every account of ledger CL or SL respectively instead of a single
    ''' code.
    ''' </summary>
    Function GetOpBal(ByVal LSlcd As String, ByVal LAcno As Long, ByVal LDate As Date, Optional ByVal LFromTrial As Boolean = False, Optional ByVal LCustSuppLedger As Boolean = False, Optional ByVal LFromLedger As Boolean = False) As Double

        ' ** Function to get Opening Balance of a a/c code
        Dim QueryStr As String, LReader As SqlDataReader, LAbop As Double, LDate2 As Date
        Dim LRootCode As Integer
        ' The string converts to March 31 of the year FinancialYear returns. It is the lower bound
        ' for accounts whose Trn totals do not carry across years.
        LDate2 = FinancialYear(LDate) & "-03-31"
        Dim LCondStr As String

        If LCustSuppLedger = True Then
            If LAcno = -1 Then LSlcd = "CL"
            If LAcno = -2 Then LSlcd = "SL"
        End If

        ' Acm stores the opening side as a letter: 'D' counts positive and any other value counts
        ' negative.
        QueryStr = "Select sum(case dc when 'D' then abop else -abop end) as OpAmt,RootCode  from acm where slcd = '" & LSlcd & "'"
        ' The code filter is dropped only in the whole-ledger case.
        LCondStr = IIf(LCustSuppLedger = True And (LAcno = -1 Or LAcno = -2), "", " and code = " & LAcno)
        QueryStr = QueryStr & LCondStr
        QueryStr = QueryStr & " Group By RootCode"

        LReader = gClsDA.GetRecords(QueryStr)

        While LReader.Read()
            ' A NULL sum, as when the account has no opening amount, counts as 0. If no Acm row is
            ' found, LRootCode stays 0.
            LAbop = IIf(IsDBNull(LReader("OpAmt")), 0, LReader("OpAmt"))
            LRootCode = LReader("RootCode")
        End While
        LReader.Close()

        db.Close()

        ' Trn marks debits as 'Dr', unlike the 'D' used in Acm; every other Dc value is
        ' subtracted.
        QueryStr = "Select sum(case dc when 'Dr' then amt else -amt end) from trn where slcd = '" & LSlcd & "'"

        LCondStr = IIf(LCustSuppLedger = True And (LAcno = -1 Or LAcno = -2), "", " and Acno = " & LAcno)

        QueryStr = QueryStr & LCondStr
        ' Outside the ledger, only rows with Cash = 'N' are counted; NULL or other values fall out
        ' of the sum.
        If LFromLedger = False Then QueryStr = QueryStr & " and Cash = 'N'"
        ' Like "[1,2]" matches a single character 1, comma or 2. Root codes 1 and 2 therefore take
        ' every earlier entry since the books began. Other roots, and an account with no Acm row
        ' (root 0), take only entries later than LDate2 and earlier than LDate, i.e. the current
        ' period so far.
        If LRootCode Like "[1,2]" = True Then
            QueryStr = QueryStr & " and vdt < @Date"
        Else
            QueryStr = QueryStr & " and vdt < @Date and vdt > @Date2"
        End If

        ' Here the dates travel as typed parameters, so unlike the bounds in GenVno they do not
        ' depend on the server's date format.
        If db.State = ConnectionState.Closed Then Connect()
        Dim LCmd As New SqlCommand(QueryStr, db)
        LCmd.Parameters.Add(New SqlParameter("@Date", SqlDbType.DateTime)).Value = LDate
        LCmd.Parameters.Add(New SqlParameter("@Date2", SqlDbType.DateTime)).Value = LDate2
        LReader = LCmd.ExecuteReader
        While LReader.Read()
            LAbop = LAbop + IIf(IsDBNull(LReader(0)), 0, LReader(0))
        End While
        LReader.Close()

        db.Close()

        Return LAbop

    End Function

    ''' <summary>
    ''' Replaces LPathTo with a fresh copy of LPathFrom, which defaults to the application folder.
    ''' Whatever LPathTo held before is deleted first, and CopyDirectory overwrites files of the
    ''' same name.
    ''' </summary>
    Sub CopyFolder(ByVal LPathTo As String, Optional ByVal LPathFrom As String = "", Optional ByVal LFile As String = "")
        If LPathFrom = "" Then LPathFrom = My.Application.Info.DirectoryPath.ToString()
        If My.Computer.FileSystem.DirectoryExists(LPathTo) = True Then
            My.Computer.FileSystem.DeleteDirectory(LPathTo, FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If
        My.Computer.FileSystem.CreateDirectory(LPathTo)

        LPathTo = LPathTo & "\"


        My.Computer.FileSystem.CopyDirectory(LPathFrom, LPathTo, True)

    End Sub

    ''' <summary>
    ''' Writes a compressed full backup of the current database into a freshly emptied Data folder
    ''' under the application folder, then records the time in control.LastBackup. BACKUP TO DISK is
    ''' carried out by the SQL Server service, so the path is resolved on the server machine. It
    ''' points at this application folder only when the server runs locally.
    ''' </summary>
    Sub CreateBackUp()

        ' ** To Create back up
        Dim QueryStr As String

        ' Deleting the folder also removes the previous .bak, so only one backup is ever kept
        ' there.
        If My.Computer.FileSystem.DirectoryExists(My.Application.Info.DirectoryPath.ToString & "\Data") = True Then
            My.Computer.FileSystem.DeleteDirectory(My.Application.Info.DirectoryPath.ToString & "\Data", FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If
        My.Computer.FileSystem.CreateDirectory(My.Application.Info.DirectoryPath.ToString & "\Data")

        ' ** The path has changed as C:\ is locked.
        ' ** The default backup path is C:\Program Files\..    
        QueryStr = "BACKUP DATABASE " & gDBaseName & " TO DISK='" & My.Application.Info.DirectoryPath.ToString & "\Data\" & gDBaseName & ".bak' WITH COMPRESSION"
        gClsDA.InsertUpdateDeleteRecord(QueryStr)
        db.Close()

        QueryStr = "update control set LastBackup = @Now"
        If db.State = ConnectionState.Closed Then Connect()
        Dim LCmd As New SqlCommand(QueryStr, db)
        ' Now is the client's clock, not the server's.
        LCmd.Parameters.Add(New SqlParameter("@Now", SqlDbType.DateTime)).Value = Now
        LCmd.ExecuteNonQuery()
        db.Close()


    End Sub

    ''' <summary>
    ''' Returns True after warning the user when the voucher date falls on a day listed in holidays.
    ''' Users whose gMRights is "Y" are never blocked. When no holiday matches, the result stays at
    ''' its default False.
    ''' </summary>
    Function DateLock(ByVal LVdt As Date) As Boolean

        Dim QueryStr As String, LReader As SqlDataReader

        If gMRights = "Y" Then
            DateLock = False

        Else
            ' Check if present date is a Holiday
            QueryStr = "select * from holidays where convert(varchar(10),hdt,101) = convert(varchar(10),@Vdt,101)"
            If db.State = ConnectionState.Closed Then Connect()
            Dim LCmd As New SqlCommand(QueryStr, db)
            ' Style 101 renders both sides as mm/dd/yyyy, so time parts are ignored and only the
            ' calendar day is compared.
            LCmd.Parameters.Add(New SqlParameter("@Vdt", SqlDbType.DateTime)).Value = LVdt
            LReader = LCmd.ExecuteReader
            If LReader.Read() Then
                MsgBox("Current date is marked as Holiday", MsgBoxStyle.Information)
                DateLock = True
            End If
            LReader.Close()
            db.Close()

        End If


    End Function

    ''' <summary>
    ''' Recomputes each Acm account's balance at LDate into TempAbop, with its side in TempDc,
    ''' calling GetOpBal once per account. Without LFromTrial, only root codes 1 and 2 are zeroed
    ''' first. For roots 3 to 6 the value already in TempAbop is then subtracted, so those rows end
    ''' up holding the change since the previous stored figure.
    ''' </summary>
    Sub GenAllAbop(ByVal LDate As Date, Optional ByVal LFromTrial As Boolean = False)
        'Calculate All Clos To Open

        Dim LAbop, LOldAbop As Double
        Dim LSDA As New SqlDataAdapter
        Dim LDs As New DataSet
        Dim ActRow As Integer

        Dim QueryStr As String
        QueryStr = "update acm set tempabop = 0"
        QueryStr = QueryStr & IIf(LFromTrial = False, " where rootcode in (1,2)", "")
        gClsDA.InsertUpdateDeleteRecord(QueryStr)

        db.Close()

        ' The whole Acm table is loaded through LSDA so that the same adapter can write the edited
        ' rows back at the end.
        LDs = gClsDA.GetRecordsLocal("Select * from acm", LSDA)


        db.Close()
        For ActRow = 0 To LDs.Tables(0).Rows.Count - 1
            LOldAbop = 0
            If LFromTrial = False Then
                If LDs.Tables(0).Rows(ActRow)("Rootcode") = 3 Or LDs.Tables(0).Rows(ActRow)("Rootcode") = 4 Or LDs.Tables(0).Rows(ActRow)("Rootcode") = 5 Or LDs.Tables(0).Rows(ActRow)("Rootcode") = 6 Then
                    LOldAbop = LDs.Tables(0).Rows(ActRow)("TempAbop")
                End If
            End If
            LAbop = GetOpBal(LDs.Tables(0).Rows(ActRow)("Slcd"), LDs.Tables(0).Rows(ActRow)("Code"), LDate, LFromTrial)
            ' Example (not trial): a root 4 account with TempAbop 500 and a computed balance of
            ' 800 is saved as 300. In trial mode LOldAbop stays 0 and the full 800 is stored.
            LDs.Tables(0).Rows(ActRow)("TempAbop") = LAbop - LOldAbop
            ' Zero and negative balances are marked C; TempAbop itself keeps the sign.
            LDs.Tables(0).Rows(ActRow)("TempDc") = IIf(LAbop > 0, "D", "C")

        Next

        gSCB.DataAdapter = LSDA
        ' The command builder derives the UPDATE from the Select * query, which needs a primary
        ' key on Acm; only changed rows are written.
        LSDA.UpdateCommand = gSCB.GetUpdateCommand()
        LSDA.Update(LDs)
        LDs.Dispose()
        LSDA.Dispose()
        gSCB.Dispose()

        If db.State = ConnectionState.Open Then db.Close()
    End Sub

    ''' <summary>
    ''' Rolls group balances up the groupmst hierarchy, starting at the deepest mlevel and adding
    ''' each group's nonzero Balance to the group named in Under. Working bottom-up means a parent
    ''' already holds its children's totals when its own level is processed, so amounts reach every
    ''' ancestor. Balances are added to what is already stored, so each call adds the children's
    ''' totals again.
    ''' </summary>
    Sub ReGenGroupBalances()

        ' Code for Adding group balances

        Dim LHeadCode(1, 1) As Double
        Dim LCount, ActRow, LMaxLevel As Integer
        Dim LSqlTran As SqlTransaction, LReader As SqlDataReader, QueryStr As String, LErr As Boolean

        LMaxLevel = gClsDA.GetRecordsScalar("Select Max(mlevel) from groupmst")

        db.Close()

        Do Until LMaxLevel <= 0
            LCount = 0
            ' Groups with Under = 0 are top-level groups and pass nothing on.
            LReader = gClsDA.GetRecords("Select * from groupmst where under <> 0 and Balance <> 0 and mlevel = " & LMaxLevel)
            Do While LReader.Read()
                ' Column index 0 holds the parent code and 1 the balance. The row is the last
                ' dimension because ReDim Preserve can only resize the last dimension.
                LHeadCode(0, LCount) = LReader("Under")
                LHeadCode(1, LCount) = LReader("Balance")
                LCount = LCount + 1
                ' The array is always one slot longer than LCount; the spare slot is never read.
                ReDim Preserve LHeadCode(1, LCount)
            Loop

            LReader.Close()

            db.Close()

            ActRow = 0

            Connect()

            ' Each level commits on its own. A failure rolls back only the current level, leaving
            ' deeper levels already applied, and ends the whole sub.
            LSqlTran = db.BeginTransaction()

            Do While ActRow < LCount
                ' Example: a level 3 group with balance 100 under group 7 (level 2, own balance
                ' 50) makes group 7 hold 150. On the next pass, group 7 passes that 150 to its own
                ' parent.
                QueryStr = "update groupmst set balance = isnull(balance,0) + '" & Val(LHeadCode(1, ActRow)) & "' where code  = " & Val(LHeadCode(0, ActRow))
                LErr = gClsDA.InsertUpdateDeleteRecord(QueryStr, LSqlTran)
                If LErr = False Then
                    MsgBox("Cannot update groupmst", MsgBoxStyle.Information)
                    LSqlTran.Rollback()
                    db.Close()
                    Exit Sub
                End If
                ActRow = ActRow + 1
            Loop

            LSqlTran.Commit()

            If db.State = ConnectionState.Open Then db.Close()

            LMaxLevel = LMaxLevel - 1
            ' ReDim without Preserve clears the array for the next level.
            ReDim LHeadCode(1, 1)

        Loop

        Exit Sub
    End Sub

    ''' <summary>
    ''' Purges data in cumulative stages chosen by LMark. Stage 1 clears the transaction tables.
    ''' Stage 2 also clears holidays, resets the MASTER user and deletes every other user. Stage 3
    ''' also clears the master tables. For any LMark, including 0, TempLedgerBal is dropped and
    ''' TempReportTable is truncated.
    ''' </summary>
    Sub EmptyDatabase(Optional ByVal LMark As Integer = 0)

        ' Table Description is as follows
        ' 1. Adjustment,Sale1,Trn,SalaryTrn Will be Empty (As Part of LMark = 1 Condn)
        ' 2. MASER pwd and Holidays Will be reset (As Part of LMark = 2 Condn)
        ' 3. Acm and its sub files, SMan, City, Area, pdir  tables Will be emptied (As Part of LMark = 3 Condn)

        Dim LDeleteTableStr As String

        On Error GoTo EmptyDatabaseErr

        With gClsDA

            If LMark > 0 Then
                .InsertUpdateDeleteRecord("delete from Adjustment")
                .InsertUpdateDeleteRecord("delete from Sale1")
                .InsertUpdateDeleteRecord("delete from Trn")
                .InsertUpdateDeleteRecord("delete from SalaryTrn")

                If LMark > 1 Then

                    LDeleteTableStr = ""
                    .InsertUpdateDeleteRecord("truncate table Holidays")
                    ' ResetMasterPassword hands back the MASTER user name through its ByRef
                    ' argument, and the following delete keeps only that row.
                    Call ResetMasterPassword(LDeleteTableStr)
                    .InsertUpdateDeleteRecord("delete from users where Username <> '" & LDeleteTableStr & "'")

                    If LMark > 2 Then

                        .InsertUpdateDeleteRecord("delete from AcmContact")
                        .InsertUpdateDeleteRecord("delete from AcmServices")
                        ' Acm and Area rows with code 0 or below, and City rows with code 1 or
                        ' below, are kept.
                        .InsertUpdateDeleteRecord("delete from Acm where code > 0")
                        .InsertUpdateDeleteRecord("delete from Area where code > 0")
                        .InsertUpdateDeleteRecord("delete from City where code > 1")
                        .InsertUpdateDeleteRecord("delete from Dealer")
                        .InsertUpdateDeleteRecord("delete from SMan")
                        .InsertUpdateDeleteRecord("delete from Type")
                        .InsertUpdateDeleteRecord("delete from Pdir")

                    End If

                End If
            End If

            ' These two statements run for every LMark.
            .InsertUpdateDeleteRecord("drop table TempLedgerBal")
            .InsertUpdateDeleteRecord("truncate table TempReportTable")

        End With

        Exit Sub
EmptyDatabaseErr:

        ' Error 5 resumes at the next statement so the remaining deletes still run. Any other
        ' error shows its message and stops the purge at that point.
        Select Case Err.Number
            Case 5
                Resume Next
        End Select

        MsgBox(Err.Description, , "Error In Deleting/Droping tables")


    End Sub

    ''' <summary>
    ''' Looks for a user named exactly MASTER and, if found, rewrites its password and both rights
    ''' fields with freshly encrypted fixed values, keeping the name. LMaster returns the found name
    ''' and is cleared otherwise, so callers can tell whether a reset happened.
    ''' </summary>
    Sub ResetMasterPassword(Optional ByRef LMaster As String = "")

        Dim LMasterPWD As String, LPerPWD As String, LMasterDRight As String, LMasterMRight As String, LOldPWD As String
        LMasterPWD = ""
        LOldPWD = ""
        Dim LReader As SqlDataReader, QueryStr As String, LErr As Boolean
        LMaster = ""
        LPerPWD = ""
        LMasterDRight = ""
        LMasterMRight = ""

        QueryStr = "Select * from users"
        LReader = gClsDA.GetRecords(QueryStr)
        While LReader.Read()
            If LReader.Item("UserName").ToString = "MASTER" Then
                LOldPWD = LReader.Item("PWD").ToString
                ' EncryptPassword and EncryptSecurityLevel decide the stored form; this code only
                ' passes in the fixed values.
                LMasterPWD = EncryptPassword("MASTERPWD", "E")
                LPerPWD = "MASTER"
                LMasterDRight = EncryptSecurityLevel("E", "Y", 987, "MASTER")
                LMasterMRight = EncryptSecurityLevel("E", "Y", 654, Trim("MASTER"))
                LMaster = LReader.Item("UserName").ToString
                Exit While
            End If
        End While
        LReader.Close()
        db.Close()

        ' LPerPWD is set only inside the MASTER branch, so it doubles as the found flag.
        If LPerPWD <> "" Then
            QueryStr = "update users set Username = '" & LPerPWD & "',PWD = '" & LMasterPWD & "',DRights = '" & LMasterDRight & "',MRights = '" & LMasterMRight & "' where Username = '" & LMaster & "'"
            LErr = gClsDA.InsertUpdateDeleteRecord(QueryStr)
            If LErr = False Then MsgBox("Cannot reset password", MsgBoxStyle.Information)
            db.Close()
        End If

    End Sub

    ''' <summary>
    ''' Shrinks the log file, runs the compactdatabase procedure, then stamps
    ''' control.NextCompactDate with the server time. First it checks master's sysprocesses for
    ''' connections to this database from any network address other than this session's. If one
    ''' exists, it shows a message and ends the whole application.
    ''' </summary>
    Sub CompactDatabase()

        Dim LLDFLogicalNm As String = "", QueryStr As String, LReader As SqlDataReader

        On Error GoTo CompactDatabaseErr

        QueryStr = "Select * from sysprocesses where dbid = db_id('" & gDBaseName & "') and net_address not in (select net_address from sysprocesses where spid = @@spid)"
        LReader = gClsDA.GetRecordsMaster(QueryStr)
        While LReader.Read
            ' End stops the program at once, without closing forms or the open reader.
            MsgBox("Databse is being currently used by " & Trim(LReader("HostName").ToString) & " !!!" & vbCrLf & vbCrLf & "Please try after sometime", MsgBoxStyle.Critical)
            End
        End While
        LReader.Close()
        dbMaster.Close()

        ' The log file is found by its .ldf physical name; if several match, the last one read is
        ' used.
        LReader = gClsDA.GetRecords("Select Name From SysFiles where FileName like '%.ldf%'")
        While LReader.Read
            LLDFLogicalNm = LReader.Item("name").ToString
        End While
        LReader.Close()
        db.Close()

        ' A target size of 0 asks the server to shrink the log as far as it can.
        gClsDA.InsertUpdateDeleteRecord("dbcc shrinkfile(" & LLDFLogicalNm & ",0)")
        db.Close()

        gClsDA.InsertUpdateDeleteRecord("exec compactdatabase '" & gDBaseName & "'")
        gClsDA.InsertUpdateDeleteRecord("update control set NextCompactDate = getdate()")
        db.Close()

        Exit Sub

CompactDatabaseErr:

        MsgBox(Err.Description, , "Error In Compacting Database")

    End Sub

    ''' <summary>
    ''' Returns True when the supplier bill number is already recorded in salepurchase1 for the same
    ''' ledger and account within the financial year of LVdt.
    ''' </summary>
    Function CheckPBillNo(ByVal LPBillNo As String, ByVal LVdt As Date, ByVal LAcno As Integer, Optional ByVal LSlcd As String = "SL") As Boolean

        Dim QueryStr As String
        CheckPBillNo = False

        ' The bill number and ledger code go in as parameters, while the year bounds are
        ' mm/dd/yyyy text as in GenVno.
        QueryStr = "Select count(vno) from salepurchase1 where pbillno = @PBillNo and vdt between '04/01/" & FinancialYear(LVdt) & "' and '03/31/" & FinancialYear(LVdt) + 1 & "' and slcd = @Slcd and acno = " & LAcno

        If db.State = ConnectionState.Closed Then Call Connect()
        Using LCmd As New SqlCommand(QueryStr, db)
            LCmd.Parameters.AddWithValue("@PBillNo", LPBillNo)
            LCmd.Parameters.AddWithValue("@Slcd", LSlcd)
            If CInt(LCmd.ExecuteScalar()) > 0 Then CheckPBillNo = True
        End Using

        db.Close()

    End Function

    ''' <summary>
    ''' Prints a sale bill identified by type, date and number, or exports it as a PDF and e-mails
    ''' it to the party's dealer. It first gathers the header, party name, phone numbers and up to
    ''' eight invoice narrations, then fills the matching report.
    ''' </summary>
    Sub BillPrinting(ByVal LVtype As String, ByVal LVdt As Date, ByVal LVno As Long, ByVal ToPDF As Boolean)

        Dim LReader As SqlDataReader, QueryStr As String
        Dim Lslcd As String = "", LName As String = ""
        Dim LAmt As Double, LMobile As String
        Dim LAcno As Long = 0, LDealer As Long = 0
        Dim lTaxRetInv As String = "", LEmail As String = "", LFrom As String, LSubject As String
        Dim LMessage As String, LPath As String
        LMobile = ""

        Dim LInvNarr1 As String = "", LInvNarr2 As String = "", LInvNarr3 As String = "", LInvNarr4 As String = "", LInvNarr5 As String = "", LInvNarr6 As String = "", LInvNarr7 As String = "", LInvNarr8 As String = ""

        Dim Attachments As ArrayList

        ' ** Report Name Is Dependent Upon TaxRetInvM
        ' ** TaxRetInv
        ' ** If a Sale Bill is done against a Retail Bill

        LFrom = "billing@mail.example"
        LSubject = "DorreTra-Invoice (Sale)"
        LMessage = "Please find attachment"

        ' ** Collecting Documents to be Sent through E-mail
        Attachments = New ArrayList

        LPath = ""

        ShowHideMessage(True, "R")

        ' If several rows match, the values from the last row read win.
        QueryStr = "Select Slcd,Acno,BillAmt,TaxRetInv from Sale1 where vtype = '" & LVtype & "' and vdt = @Vdt and vno = " & LVno

        If db.State = ConnectionState.Closed Then Connect()
        Dim LCmd As New SqlCommand(QueryStr, db)
        LCmd.Parameters.Add(New SqlParameter("@Vdt", SqlDbType.DateTime)).Value = LVdt
        LReader = LCmd.ExecuteReader
        While LReader.Read()
            LAcno = LReader.Item("Acno")
            Lslcd = LReader.Item("Slcd").ToString()
            LAmt = LReader.Item("BillAmt")
            lTaxRetInv = LReader.Item("TaxRetInv").ToString


            ' SB bills get their caption from TaxRetInv (T or R), and S1 always reads BILL. Any
            ' other value is shown as stored.
            Select Case LVtype

                Case "SB"
                    Select Case lTaxRetInv
                        Case "T"
                            lTaxRetInv = "TAX INVOICE"
                        Case "R"
                            lTaxRetInv = "RETAIL INVOICE"
                    End Select

                Case "S1"
                    lTaxRetInv = "BILL"

            End Select

        End While

        LReader.Close()
        db.Close()

        QueryStr = "Select Name,Dealer from Acm where Slcd = '" & Lslcd & "' and Code = " & LAcno

        LReader = gClsDA.GetRecords(QueryStr)
        While LReader.Read
            LName = LReader.Item("Name").ToString
            LDealer = LReader.Item("Dealer")
        End While
        LReader.Close()
        db.Close()

        ' This Query To be Replaced if Need Arises
        QueryStr = "select mobile from acmcontact where acno=" & LAcno & " and srlno=1 order by srlno"
        ' Mobile numbers come from contact rows 1 and 2, joined by ", ", and entries whose Val is
        ' 0 are skipped. If only row 2 has a number, the text starts with ", ".
        LReader = gClsDA.GetRecords(QueryStr)
        While LReader.Read
            If Val(LReader.Item("mobile").ToString) <> 0 Then LMobile = LReader.Item("mobile").ToString
        End While
        LReader.Close()
        db.Close()

        QueryStr = "select mobile from acmcontact where acno=" & LAcno & " and srlno=2 order by srlno"
        LReader = gClsDA.GetRecords(QueryStr)
        While LReader.Read
            If Val(LReader.Item("mobile").ToString) <> 0 Then LMobile = LMobile & ", " & LReader.Item("mobile").ToString
        End While
        LReader.Close()
        db.Close()

        ' Falls back to the account's telephone fields only when neither contact row gave a
        ' number.
        If LMobile = "" Then
            QueryStr = "select telephone,telephone1 from acm where code=" & LAcno
            LReader = gClsDA.GetRecords(QueryStr)
            While LReader.Read
                LMobile = LReader.Item("telephone").ToString
                If LReader.Item("telephone1").ToString <> "" Then LMobile = LMobile & ", " & LReader.Item("telephone1").ToString
            End While
            LReader.Close()
            db.Close()
        End If

        QueryStr = "Select nKey,Narr from JVNarr where substring(nKey,1,1) like 'I' order by nKey"

        LReader = gClsDA.GetRecords(QueryStr)
        Dim LArrayRow As Double
        While LReader.Read()

            LArrayRow = Val(Mid(LReader(0).ToString, 2))

            If LArrayRow = 1 Then
                LInvNarr1 = LReader(1).ToString
            ElseIf LArrayRow = 2 Then
                LInvNarr2 = LReader(1).ToString
            ElseIf LArrayRow = 3 Then
                LInvNarr3 = LReader(1).ToString
            ElseIf LArrayRow = 4 Then
                LInvNarr4 = LReader(1).ToString
            ElseIf LArrayRow = 5 Then
                LInvNarr5 = LReader(1).ToString
            ElseIf LArrayRow = 6 Then
                LInvNarr6 = LReader(1).ToString
            ElseIf LArrayRow = 7 Then
                LInvNarr7 = LReader(1).ToString
            ElseIf LArrayRow = 8 Then
                LInvNarr8 = LReader(1).ToString
            End If

        End While

        LReader.Close()
        db.Close()

        If LVtype = "SB" Then
            gRpt.FileName = My.Application.Info.DirectoryPath & "\Reports\Invoice.rpt"
        Else
            gRpt.FileName = My.Application.Info.DirectoryPath & "\Reports\Bill.rpt"
        End If

        Call GenDsn()

        ' Crystal's date(y,m,d) keeps the selection formula free of any date-format dependence.
        gRpt.RecordSelectionFormula = "{Sale1.vtype} = '" & LVtype & "' and {Sale1.vdt} = date(" & Year(LVdt) & "," & Month(LVdt) & "," & DateAndTime.Day(LVdt) & ") and {Sale1.vno} = " & LVno

        gRpt.ReportDefinition.ReportObjects.Item("CompName").Text = gCompName
        gRpt.ReportDefinition.ReportObjects.Item("CompAddress").Text = gCompAddress1
        gRpt.ReportDefinition.ReportObjects.Item("CompAddress1").Text = gCompAddress2
        gRpt.ReportDefinition.ReportObjects.Item("TelNo").Text = "Tel : " & gCompTel
        gRpt.ReportDefinition.ReportObjects.Item("TIN").Text = "TIN : " & gCompTIN
        gRpt.ReportDefinition.ReportObjects.Item("Caption").Text = lTaxRetInv
        gRpt.ReportDefinition.ReportObjects.Item("mobileno").Text = LMobile
        gRpt.ReportDefinition.ReportObjects.Item("mWords").Text = getRs(Format(LAmt, gDecPlaces))

        ' Each narration is wrapped in single quotes so Crystal reads it as a string literal.
        gRpt.DataDefinition.FormulaFields.Item("InvNarr1").Text = "'" & LInvNarr1 & "'"
        gRpt.DataDefinition.FormulaFields.Item("InvNarr2").Text = "'" & LInvNarr2 & "'"
        gRpt.DataDefinition.FormulaFields.Item("InvNarr3").Text = "'" & LInvNarr3 & "'"
        gRpt.DataDefinition.FormulaFields.Item("InvNarr4").Text = "'" & LInvNarr4 & "'"
        gRpt.DataDefinition.FormulaFields.Item("InvNarr5").Text = "'" & LInvNarr5 & "'"
        gRpt.DataDefinition.FormulaFields.Item("InvNarr6").Text = "'" & LInvNarr6 & "'"
        gRpt.DataDefinition.FormulaFields.Item("InvNarr7").Text = "'" & LInvNarr7 & "'"
        gRpt.DataDefinition.FormulaFields.Item("InvNarr8").Text = "'" & LInvNarr8 & "'"

        If ToPDF = True Then

            ' Characters not allowed in file names, and control characters, in the party name
            ' become underscores. Example: party A/B Traders with bill 12 gives A_B
            ' Traders_12.pdf.
            LPath = "C:\EsTemp\InvoicePDF\" & System.Text.RegularExpressions.Regex.Replace(LName, "[\\/:*?""<>|\x00-\x1F]", "_") & "_" & LVno & ".pdf"
            If My.Computer.FileSystem.DirectoryExists("C:\EsTemp") = False Then My.Computer.FileSystem.CreateDirectory("C:\EsTemp")
            If My.Computer.FileSystem.DirectoryExists("C:\EsTemp\InvoicePDF") = False Then My.Computer.FileSystem.CreateDirectory("C:\EsTemp\InvoicePDF")

            ' An older export of the same bill is sent to the recycle bin first.
            If My.Computer.FileSystem.FileExists(LPath) = True Then My.Computer.FileSystem.DeleteFile(LPath, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)


            gRpt.ExportToDisk(ExportFormatType.PortableDocFormat, LPath)

            ' ** Code to Extract Email

            If LDealer <> 0 Then
                ' The PDF goes to the dealer's address, not the party's. With no dealer, or a
                ' dealer without an address, the file is only left on disk.
                QueryStr = "Select Email from Dealer where  Code = " & LDealer
                LReader = gClsDA.GetRecords(QueryStr)
                While LReader.Read
                    LEmail = LReader.Item("Email").ToString
                End While
                LReader.Close()
                db.Close()

            End If
            If LEmail <> "" Then
                ' The same path is also passed as lPath so SendEmailMessage can delete the file
                ' after a successful send.
                Attachments.Add(LPath)

                Call SendEmailMessage(LEmail, LFrom, LSubject, LMessage, LPath, , Attachments)
            End If

        Else
            ' Prints one collated copy; 0, 0 means all pages.
            gRpt.PrintToPrinter(1, True, 0, 0)
        End If

        ShowHideMessage(False, "D")

        Exit Sub

    End Sub

    ''' <summary>
    ''' Checks the recipient, asks the user to confirm, then sends over SSL with fixed account
    ''' credentials, adding every non-empty BCC address and each attachment path. After a successful
    ''' send it frees the attachments and deletes lPath. On any failure it shows the message text
    ''' and keeps the file.
    ''' </summary>
    Sub SendEmailMessage(ByVal sendTo As String, ByVal sendFrom As String, ByVal sendSubject As String, ByVal sendMessage As String, ByVal lPath As String, Optional ByVal toBcc As ArrayList = Nothing, Optional ByVal attachments As ArrayList = Nothing)


        If ValidateEmailAddress(sendTo) = False Then
            MsgBox("Invalid Email-ID")
            Exit Sub
        Else
            If MsgBox("Want to Send Mail To : " & vbCrLf & vbCrLf & sendTo, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If

        Try
            Dim mo As New MailMessage(sendFrom, sendTo, sendSubject, sendMessage)

            If toBcc IsNot Nothing Then
                If toBcc.Count > 0 Then
                    For Each sendBcc As String In toBcc
                        If sendBcc <> "" Then mo.Bcc.Add(sendBcc)
                    Next
                End If
            End If

            If attachments IsNot Nothing Then
                For Each att As String In attachments
                    Dim attachment As System.Net.Mail.Attachment
                    attachment = New System.Net.Mail.Attachment(att, "application/octet-stream")
                    mo.Attachments.Add(attachment)
                Next
            End If

            Dim smtp As New SmtpClient("smtp.gmail.com")
            ' The Credentials assignment below replaces the default credentials this sets, so the
            ' fixed account is what the client uses.
            smtp.UseDefaultCredentials = True
            smtp.EnableSsl = True
            smtp.Credentials = New System.Net.NetworkCredential("mailer@mail.example", "<SmtpPassword>")
            smtp.Send(mo)

            If attachments IsNot Nothing Then
                ' Attachments keep their files open until disposed, so this must run before the
                ' delete below or the file would still be locked.
                For Each attachmentDisp As System.Net.Mail.Attachment In mo.Attachments
                    attachmentDisp.Dispose()
                Next
            End If

            mo.Dispose()

            If My.Computer.FileSystem.FileExists(lPath) = True Then My.Computer.FileSystem.DeleteFile(lPath, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)

            MsgBox("Message sent to " & sendTo & " at " & Date.Now.ToString() & ".")

        Catch ex As System.Exception
            MsgBox(ex.Message.ToString())
        End Try

    End Sub

    Function ValidateEmailAddress(ByVal emailAddress As String) As Boolean
        Try
            Dim expression = "\w+@[\w.-]+?\.[a-zA-Z]{2,3}"
            If System.Text.RegularExpressions.Regex.IsMatch(emailAddress, expression) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Prints the voucher report for a Trn voucher. When LAmt is 0, the amount is read from Trn,
    ''' taking the last matching row. The caption is always JOURNAL VOUCHER whatever the type.
    ''' </summary>
    Sub VoucherPrinting(ByVal LVtype As String, ByVal LVdt As Date, ByVal LVno As Long, Optional ByVal LAmt As Double = 0)

        Dim LReader As SqlDataReader, QueryStr As String

        ShowHideMessage(True, "R")

        If LAmt = 0 Then
            QueryStr = "Select Amt from Trn where vtype = '" & LVtype & "' and vdt = @Vdt and vno = " & LVno

            If db.State = ConnectionState.Closed Then Connect()
            Dim LCmd As New SqlCommand(QueryStr, db)
            LCmd.Parameters.Add(New SqlParameter("@Vdt", SqlDbType.DateTime)).Value = LVdt
            LReader = LCmd.ExecuteReader
            While LReader.Read()
                LAmt = LReader.Item("Amt")
            End While
            LReader.Close()
            db.Close()

        End If

        gRpt.FileName = My.Application.Info.DirectoryPath & "\Reports\Voucher.rpt"
        ShowHideMessage(True, "R")
        Call GenDsn()

        gRpt.RecordSelectionFormula = "{Trn.vtype} = '" & LVtype & "' and {Trn.vdt} = date(" & Year(LVdt) & "," & Month(LVdt) & "," & DateAndTime.Day(LVdt) & ") and {Trn.vno} = " & LVno

        gRpt.ReportDefinition.ReportObjects.Item("CompName").Text = gCompName
        gRpt.ReportDefinition.ReportObjects.Item("CompAddress").Text = gCompAddress
        gRpt.ReportDefinition.ReportObjects.Item("TelNo").Text = gCompTel
        gRpt.ReportDefinition.ReportObjects.Item("Caption").Text = "JOURNAL VOUCHER"
        ' The amount in words is quoted so Crystal reads it as a string.
        gRpt.DataDefinition.FormulaFields.Item("Towords").Text = "'" & getRs(Format(LAmt, gDecPlaces)) & "'"

        gRpt.PrintToPrinter(1, True, 0, 0)

        ShowHideMessage(False, "D")

        Exit Sub

    End Sub

    ''' <summary>
    ''' Prints a cheque on layout Cheque&lt;LChqRepNo&gt;.rpt (for example, 2 gives Cheque2.rpt),
    ''' taking the amount from the voucher's Trn row, or the last one if several match.
    ''' </summary>
    Sub ChequePrinting(ByVal LVtype As String, ByVal LVdt As Date, ByVal LVno As Long, ByVal LName As String, ByVal LChqRepNo As Long)

        ShowHideMessage(True, "R")

        Dim LAmt As Double

        Dim LReader As SqlDataReader, QueryStr As String
        QueryStr = "Select Amt from Trn where vtype = '" & LVtype & "' and vdt = @Vdt and vno = " & LVno

        If db.State = ConnectionState.Closed Then Connect()
        Dim LCmd As New SqlCommand(QueryStr, db)
        LCmd.Parameters.Add(New SqlParameter("@Vdt", SqlDbType.DateTime)).Value = LVdt
        LReader = LCmd.ExecuteReader
        While LReader.Read()
            LAmt = LReader.Item("Amt")
        End While
        LReader.Close()
        db.Close()

        ShowHideMessage(True, "R")
        Call GenDsn()
        gRpt.FileName = My.Application.Info.DirectoryPath & "\Reports\Cheque" & LChqRepNo & ".rpt"


        gRpt.ReportDefinition.ReportObjects.Item("PartyName").Text = LName
        ' The amount is rounded to whole units. A comma between digit placeholders turns on the
        ' culture's digit grouping, so 150000 becomes ***150,000/- under three-digit grouping.
        gRpt.ReportDefinition.ReportObjects.Item("Amount").Text = "***" & Format(LAmt, "##,##,##0") & "/-"
        ' Mid from position 8 drops the first seven characters of getRs's text.
        gRpt.ReportDefinition.ReportObjects.Item("ToWords").Text = Mid(getRs(Format(LAmt, gDecPlaces)), 8)
        gRpt.ReportDefinition.ReportObjects.Item("Date").Text = Format(LVdt, "dd-MM-yyyy")

        gRpt.PrintToPrinter(1, True, 0, 0)

        ShowHideMessage(False, "D")

    End Sub

    ''' <summary>
    ''' Recomputes two Acm columns inside one transaction: ClosingBal, the Dr-minus-Cr total of Trn,
    ''' and PDCAmt, the BillAmt total of Sale1 rows with Mode 'Q' and PisNo 0. It works on one
    ''' account when LAcno is given, otherwise on every account. Totals are staged in
    ''' TempReportTable under a key of machine name plus IP and the mark ReGenCustBal, so sessions
    ''' on other machines do not touch each other's rows.
    ''' </summary>
    Sub ReGenAcmBal(Optional ByVal LAcno As Long = 0, Optional ByVal LSlcd As String = "CL")

        ' This Sub Removes PDC Q Trfs From Bill and Add to Closing Balance

        ' **|SQL Server 2000 Does Not Allow See Inside A Transaction
        ' **|Table Name TempReportTable Is usedTo Exchange Update Values from updatable Query
        ' **|Table TempReportTable Is truncated Every time This Sub Is called 

        ShowHideMessage(True, "D")

        If db.State = ConnectionState.Closed Then Call Connect()

        Dim LSqlTran As SqlTransaction = db.BeginTransaction(),
            QueryStr As String

        QueryStr = "delete from TempReportTable where SysMark = '" & gMachineName & sysip & "' and RepMark = 'ReGenCustBal'"
        gClsDA.InsertUpdateDeleteRecord(QueryStr, LSqlTran)
        ' Every account is zeroed first, so accounts with no Trn or PDC rows end at 0.
        QueryStr = "Update Acm Set ClosingBal = 0,PDCAmt = 0 "
        gClsDA.InsertUpdateDeleteRecord(QueryStr, LSqlTran)

        ' Closing Balance Adjustment

        QueryStr = "insert into TempReportTable(SysMark,RepMark,strField1,intField1,decField1) " &
        " Select '" & gMachineName & sysip & "','ReGenCustBal',Slcd,Acno,sum(case when Dc = 'Dr' then Amt else -Amt end) from Trn"

        ' This filter starts the WHERE clause; the PDC insert below already has one, so it appends
        ' with and.
        If LAcno <> 0 Then QueryStr = QueryStr & " Where Slcd = '" & LSlcd & "' and Acno = " & LAcno

        QueryStr = QueryStr & " Group By Slcd,Acno"
        gClsDA.InsertUpdateDeleteRecord(QueryStr, LSqlTran)

        QueryStr = "Update Acm Set Acm.ClosingBal = TempReportTable.decField1  from Acm inner join TempReportTable on Acm.Slcd = TempReportTable.strField1 and Acm.Code = TempReportTable.intField1 where TempReportTable.SysMark = '" & gMachineName & sysip & "' and TempReportTable.RepMark = 'ReGenCustBal'"
        gClsDA.InsertUpdateDeleteRecord(QueryStr, LSqlTran)

        ' Clearing the staged rows before the second insert stops the PDC update from also picking
        ' up the closing totals.
        QueryStr = "delete from TempReportTable where SysMark = '" & gMachineName & sysip & "' and RepMark = 'ReGenCustBal'"
        gClsDA.InsertUpdateDeleteRecord(QueryStr, LSqlTran)

        ' PDC Adjustment

        QueryStr = "insert into TempReportTable(SysMark,RepMark,strField1,intField1,decField1) " &
        " Select '" & gMachineName & sysip & "','ReGenCustBal',Slcd,Acno,sum(BillAmt) from Sale1 where PisNo = 0 and Mode = 'Q'"

        If LAcno <> 0 Then QueryStr = QueryStr & " and Slcd = '" & LSlcd & "' and Acno = " & LAcno

        QueryStr = QueryStr & " Group By Slcd,Acno"
        gClsDA.InsertUpdateDeleteRecord(QueryStr, LSqlTran)

        QueryStr = "Update Acm Set Acm.PDCAmt = TempReportTable.decField1  from Acm inner join TempReportTable on Acm.Slcd = TempReportTable.strField1 and Acm.Code = TempReportTable.intField1 where TempReportTable.SysMark = '" & gMachineName & sysip & "' and TempReportTable.RepMark = 'ReGenCustBal'"
        gClsDA.InsertUpdateDeleteRecord(QueryStr, LSqlTran)

        QueryStr = "delete from TempReportTable where SysMark = '" & gMachineName & sysip & "' and RepMark = 'ReGenCustBal'"
        gClsDA.InsertUpdateDeleteRecord(QueryStr, LSqlTran)

        LSqlTran.Commit()

        LSqlTran = Nothing

        db.Close()
        ShowHideMessage(False, "D")

    End Sub

    ''' <summary>
    ''' Returns True when bank LBank still has at least one cheque leaf that is neither marked C nor
    ''' tied to a voucher (vno NULL or 0).
    ''' </summary>
    Function ChqSrsAvailable(ByVal LBank As Long) As Boolean
        Dim LCount As Long, QueryStr As String

        ChqSrsAvailable = False
        QueryStr = "Select count(*) from ChqDetails where (status is null or status <> 'C') and (vno is null or vno = 0) and BankCode = " & LBank
        LCount = 0
        LCount = gClsDA.GetRecordsScalar(QueryStr)
        If LCount > 0 Then ChqSrsAvailable = True

        db.Close()
    End Function

    ''' <summary>
    ''' Returns True when LDate lies outside gFyearFrom..gFyearTo, so True means the date is
    ''' invalid; both bounds count as inside.
    ''' </summary>
    Function DtValidation(ByVal LDate As Date) As Boolean
        DtValidation = False
        If LDate < gFyearFrom Or LDate > gFyearTo Then DtValidation = True
    End Function


End Module
