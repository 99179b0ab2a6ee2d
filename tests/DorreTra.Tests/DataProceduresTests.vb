''' <summary>
''' The shared data procedures (GenaralDataProcedures), called directly on the database stand-in reset to
''' its seed. The schema holds no tables for holidays, bills or accounts (no screen here uses them), so
''' the tests that need them make them with only the columns the procedure reads.
''' </summary>
Public Class DataProceduresTests
    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so this reset runs before every test
    ''' and each one starts on the seed.
    ''' </summary>
    Public Sub New()
        Db.Reset()
    End Sub

    ''' <summary>Sale bill SB 3 of 25 Dec 2026 for account 7, which has no mobile contact.</summary>
    Private Shared Sub StoreBill(ByVal Name As String, ByVal Telephone1 As String)
        ' Name is placed inside quotes, but Telephone1 is placed bare, so callers pass "''" for an
        ' empty string or "null" for SQL NULL. acmcontact gets no rows, so account 7 has no mobile
        ' contact, and telephone is always '555'.
        Db.Value("create table sale1 (vtype varchar(2), vdt timestamp, vno integer, slcd varchar(2), acno integer, billamt numeric(12,2), taxretinv varchar(1)); " &
                 "create table acm (slcd varchar(2), code integer, name varchar(100), dealer integer, telephone varchar(50), telephone1 varchar(50)); " &
                 "create table acmcontact (acno integer, srlno integer, mobile varchar(50)); create table jvnarr (nkey varchar(10), narr varchar(100)); " &
                 "insert into sale1 values ('SB', '12/25/2026', 3, 'CL', 7, 100, 'T'); insert into acm values ('CL', 7, '" & Name & "', 0, '555', " & Telephone1 & ")")
    End Sub

    ''' <summary>
    ''' Reads the Text of a named object in gRPT's report definition, so it is called only after
    ''' BillPrinting, and only reads what BillPrinting left in gRPT.
    ''' </summary>
    Private Shared Function Printed(ByVal Item As String) As String
        Return gRPT.ReportDefinition.ReportObjects.Item(Item).Text
    End Function

    <Fact>
    Public Sub ResetMasterPasswordLeavesAUserWithTheSameStoredPasswordAlone()
        ' The seeded MASTER password is kept so the test can check that the reset restores exactly
        ' this value.
        Dim Seeded As String = Db.Value("select pwd from users where username = 'MASTER'")
        ' Every user, MASTER included, now has pwd 'other', and a CLERK with the same stored pwd
        ' is added. The asserts below then show that only MASTER's row is changed.
        Db.Value("update users set pwd = 'other'; insert into users values ('CLERK', 'other', 'N', 'N')")
        Ui.Run(Sub()
                   ' The company that the login screen picks gives the key of the stored passwords.
                   gCompName = "CITY PARKING LTD"
                   ResetMasterPassword()
               End Sub)
        Assert.Equal(Seeded, Db.Value("select pwd from users where username = 'MASTER'"))
        Assert.Equal("other N", Db.Value("select pwd || ' ' || drights from users where username = 'CLERK'"))
    End Sub

    <Fact>
    Public Sub EmptyDatabaseEmptiesAreasAndCitiesButTheFirst()
        ' area holds codes 0 and 1 and city holds 1 and 2, so the expected "0|1" means that each
        ' table keeps only its first inserted row.
        Db.Value("create table area (code integer); create table city (code integer); insert into area values (0), (1); insert into city values (1), (2)")
        Ui.Run(Sub()
                   gCompName = "CITY PARKING LTD"
                   EmptyDatabase(3)
               End Sub)
        ' string_agg over an emptied table gives null, and null || anything is null, so an emptied
        ' table makes psql print "" rather than something like "0|".
        Assert.Equal("0|1", Db.Value("select (select string_agg(code::text, ',') from area) || '|' || (select string_agg(code::text, ',') from city)"))
    End Sub

    <Fact>
    Public Sub DateLockFindsAHolidayUnderADayFirstCulture()
        ' The holiday is written month-first, in the form the other tests' SQL literals use.
        Db.Value("create table holidays (hdt timestamp); insert into holidays values ('12/25/2026')")
        Ui.Run(Sub()
                   gMRights = "N"
                   ' The day is 25, which cannot be read as a month, so the lock only finds the
                   ' holiday if the lookup does not depend on the day-first culture.
                   DayFirst(Sub() Assert.True(DateLock(New Date(2026, 12, 25))))
                   ' Ui.Said must hold exactly this one message.
                   Assert.Equal({"Current date is marked as Holiday"}, Ui.Said)
               End Sub)
    End Sub

    <Fact>
    Public Sub BillPrintingFindsTheBillUnderADayFirstCulture()
        ' "''" stores an empty second telephone, unlike the null of the next test.
        StoreBill("CASH", "''")
        Ui.Run(Sub()
                   DayFirst(Sub() BillPrinting("SB", New Date(2026, 12, 25), 3, False))
                   Assert.Equal("TAX INVOICE", Printed("Caption"))
               End Sub)
    End Sub

    <Fact>
    Public Sub BillPrintingTakesTheTelephoneWhenTheSecondIsNull()
        ' With telephone1 NULL and no acmcontact row, the mobileno object is expected to fall back
        ' to the telephone '555'.
        StoreBill("CASH", "null")
        Ui.Run(Sub()
                   BillPrinting("SB", New Date(2026, 12, 25), 3, False)
                   Assert.Equal("555", Printed("mobileno"))
               End Sub)
    End Sub

    <Fact>
    Public Sub BillPrintingToPdfNamesTheFileInItsFolderForANameWithASlash()
        StoreBill("M/S SHARMA", "''")
        ' The slash in "M/S SHARMA" becomes an underscore, and "_" plus the bill number 3 follows
        ' the name, giving "M_S SHARMA_3.pdf".
        Dim Pdf As String = "C:/EsTemp/InvoicePDF/M_S SHARMA_3.pdf"
        ' A file left by an earlier run is removed, so the final assert proves that this run wrote
        ' it.
        If IO.File.Exists(Pdf) Then IO.File.Delete(Pdf)
        Ui.Run(Sub() BillPrinting("SB", New Date(2026, 12, 25), 3, True))
        Assert.True(IO.File.Exists(Pdf))
    End Sub
End Class
