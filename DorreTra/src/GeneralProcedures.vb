Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Module GeneralProcedures

    ''' <summary>
    ''' Keeps the first character whatever it is, then appends only ASCII letters and digits from
    ''' the rest, so "a-b c1" becomes "abc1". A leading space or symbol is kept, and an empty string
    ''' gives an empty result.
    ''' </summary>
    Function TrimText(ByVal mText As String) As String
        Dim lTemp As String
        Dim mLen As Single
        Dim mCounter As Integer

        TrimText = Mid$(mText, 1, 1)

        mLen = Len(mText)
        For mCounter = 2 To mLen
            lTemp = Mid$(mText, mCounter, 1)
            If (lTemp >= "A" And lTemp <= "Z") Or (lTemp >= "0" And lTemp <= "9") Or _
                    (lTemp >= "a" And lTemp <= "z") Then
                TrimText = TrimText + lTemp
            End If
        Next

    End Function

    ''' <summary>
    ''' Treats the year as starting in April. A date from January to March of year Y gives Y-1, and
    ''' an April date of year Y gives Y.
    ''' </summary>
    Public Function FinancialYear(ByVal mDate As Date) As Integer
        Dim lYear As Integer
        Dim lMonth As Integer


        lYear = Year(mDate)
        lMonth = Month(mDate)

        If lMonth < 4 Then
            lYear = lYear - 1
        End If

        FinancialYear = lYear

    End Function

    ''' <summary>
    ''' Negative input is spelled as its absolute value, and the cascade uses Indian grouping: lakhs
    ''' start at 100000 and crores at 10000000. For example 1234567 goes to getLakhs and splits into
    ''' 12 lakhs and 34567, which becomes Thirty Four Thousand and then Five Hundred Sixty Seven.
    ''' </summary>
    Public Function toWords(ByVal num1 As Long) As String
        num1 = Math.Abs(num1)
        Select Case num1
            Case 0
                toWords = "Zero"
            Case Is < 20
                toWords = getOnes(num1)
            Case Is < 100
                toWords = getTens(num1)
            Case Is < 1000
                toWords = getHundreds(num1)
            Case Is < 100000
                toWords = getThousands(num1)
            Case Is < 10000000
                toWords = getLakhs(num1)
            Case Else
                toWords = getCrores(num1)
        End Select
    End Function

    ''' <summary>
    ''' Index 0 is an empty string, so a zero digit or remainder adds no word. Callers only pass
    ''' values below 20, the last index of the table.
    ''' </summary>
    Private Function getOnes(ByVal num1 As Long) As String
        Dim aryOnes() As Object
        aryOnes = New Object(19) {"", "One", "Two", "Three", "Four", "Five", "Six", "Seven", _
                            "Eight", "Nine", "Ten", "Eleven", "Twelve", "Thirteen", "Fourteen", _
                            "Fifteen", "Sixteen", "Seventeen", "Eighteen", "Nineteen"}
        getOnes = aryOnes(num1)
    End Function

    Private Function getTens(ByVal num1 As Long) As String
        Dim lOnes As Integer
        Dim lTens As Integer

        getTens = ""

        If num1 < 20 Then ' if the number is less than 20 then there is no need to do any more work.
            getTens = getOnes(num1)
        Else
            ' Splits a value from 20 to 99 into a tens digit, which picks the word, and a units
            ' digit, which getOnes adds after a space; 47 gives Forty and then Seven.
            lTens = Fix(num1 \ 10)
            lOnes = num1 Mod 10
            Select Case lTens
                Case 1 : getTens = "Ten"
                Case 2 : getTens = "Twenty"
                Case 3 : getTens = "Thirty"
                Case 4 : getTens = "Forty"
                Case 5 : getTens = "Fifty"
                Case 6 : getTens = "Sixty"
                Case 7 : getTens = "Seventy"
                Case 8 : getTens = "Eighty"
                Case 9 : getTens = "Ninety"
            End Select
            getTens = getTens & " " & getOnes(lOnes)
        End If

    End Function

    ''' <summary>
    ''' Values from 100 to 999 split into a hundreds digit and a remainder below 100, and getTens
    ''' spells both, so 305 gives Three Hundred and then Five.
    ''' </summary>
    Private Function getHundreds(ByVal num1 As Long) As String
        Dim lTens As Integer
        Dim lHundreds As Integer

        If num1 < 100 Then ' if the number is less than 100 then there is no reason to continue
            getHundreds = getTens(num1)
        Else
            lHundreds = Fix(num1 \ 100)
            lTens = num1 Mod 100
            getHundreds = getTens(lHundreds) & " Hundred " & getTens(lTens)
        End If
    End Function

    ''' <summary>
    ''' Only values below 100000 reach the split, so the thousands part is at most 99 and getTens
    ''' can spell it.
    ''' </summary>
    Private Function getThousands(ByVal num1 As Long) As String
        Dim lHundreds As Integer
        Dim lThousands As Integer

        If num1 < 1000 Then ' It is good to get in the habit of stopping execution if no more work is rquired
            getThousands = getHundreds(num1)
        Else
            lThousands = Fix(num1 \ 1000)
            lHundreds = num1 Mod 1000
            getThousands = getTens(lThousands) & " Thousand " & getHundreds(lHundreds)
        End If
    End Function

    ''' <summary>
    ''' The lakh count is at most 99 because callers stay below one crore. The remainder is below
    ''' 100000 and goes to getThousands, so it is held as a Long.
    ''' </summary>
    Private Function getLakhs(ByVal num1 As Long) As String
        Dim lThousands As Long
        Dim lLakhs As Integer

        If num1 < 100000 Then
            getLakhs = getThousands(num1)
        Else
            lLakhs = Fix(num1 \ 100000)
            lThousands = num1 Mod 100000
            getLakhs = getTens(lLakhs) & " Lakhs " & getThousands(lThousands)
        End If
    End Function

    ''' <summary>
    ''' The crore count has no upper cap, so it goes through getLakhs rather than getTens. This lets
    ''' large counts be spelled in lakhs and thousands of crores.
    ''' </summary>
    Private Function getCrores(ByVal num1 As Long) As String
        Dim lLakhs As Long
        Dim lCrores As Integer

        If num1 < 10000000 Then
            getCrores = getLakhs(num1)
        Else
            lCrores = Fix(num1 \ 10000000)
            lLakhs = num1 Mod 10000000
            getCrores = getLakhs(lCrores) & " Crores " & getLakhs(lLakhs)
        End If
    End Function


    ''' <summary>
    ''' Strings of 13 or more characters return an empty string. Rupees come from the text before
    ''' the first dot and paise from the last two characters, so "1250.50" gives 1250 and 50. Zero
    ''' paise leaves the paise clause out, and the whole sentence is upper-cased.
    ''' </summary>
    Function getRs(ByVal rs As String) As String
        Dim Paise As Integer = 0
        Dim Rupees As Long = 0
        Dim WordRs As String
        Dim DotAt As Integer

        If Len(rs) >= 13 Then getRs = "" : Exit Function

        DotAt = InStr(1, rs, ".")
        Rupees = Left(rs, DotAt - 1)
        Paise = Val(Microsoft.VisualBasic.Right(rs, 2))
        If Paise = 0 Then
            WordRs = toWords(Rupees)
        Else
            WordRs = toWords(Rupees) & " and " & toWords(Paise) & " Paise"
        End If
        getRs = "Rupees " & UCase(WordRs & " Only")
    End Function

    ''' <summary>
    ''' Subtracts one from the year difference when this year's birthday has not yet come, checking
    ''' the month first and then the day. A birth year equal to or after the current year leaves the
    ''' age at zero.
    ''' </summary>
    Public Function CalculateAge(ByVal LDOB As Date) As String
        Dim mAge As Int16

        If LDOB.Year < Now.Year Then
            mAge = Now.Year - LDOB.Year
            If LDOB.Month > Now.Month Then
                mAge = mAge - 1
            ElseIf LDOB.Month = Now.Month Then
                If DateAndTime.Day(LDOB) > DateAndTime.Day(Now) Then
                    mAge = mAge - 1
                End If
            End If
        End If
        CalculateAge = mAge.ToString & "yrs"

    End Function


    ''' <summary>
    ''' Reads percentages separated by plus signs and compounds them. While the running tax is still
    ''' zero a rate is applied to the amount, and after that each rate is applied to the running tax
    ''' and added to it. With 1000 and "10+5", the first pass gives 100 and the second adds 5,
    ''' returning 105.
    ''' </summary>
    Public Function TaxCalculation(ByVal LTax As String, ByVal LAmount As Double) As Double
        Dim LPer As Double

        Do While True
            If Trim(LTax) = "" Then
                Exit Do
            End If
            LPer = Val(Mid(LTax, 1, IIf(InStr(LTax, "+") > 0, InStr(LTax, "+") - 1, Len(LTax))))
            ' Drops the rate just read together with its plus sign. With no plus left, the start
            ' lies past the end, so Mid returns an empty string and the Trim check ends the loop.
            LTax = Mid(LTax, IIf(InStr(LTax, "+") > 0, InStr(LTax, "+") + 1, Len(LTax) + 1))
            TaxCalculation = TaxCalculation + ((IIf(TaxCalculation = 0, LAmount, TaxCalculation) * LPer) / 100)
        Loop


    End Function
    ''' <summary>
    ''' Upper-cases the typed input before comparing it with a fixed literal, so letter case does
    ''' not matter. A mismatch shows a message and returns False.
    ''' </summary>
    Public Function CheckDelPassword()

        If UCase(InputBox("Enter Password", "DorreTra")) <> "REALMCCOY" Then
            MsgBox("Password Incorrect")
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Shows a message and returns False when the code and account appear in any sale1 row. The
    ''' same happens for any trn row, on either the slcd/acno side or the crslcd/cracno side.
    ''' </summary>
    Public Function CheckValidity(ByVal lslcd As String, ByVal lacno As Integer)
        Dim rstemp As SqlDataReader, LSqlQuery As String
        LSqlQuery = "select * from sale1 where slcd='" & Replace(lslcd, "'", "''") & "' and acno=" & lacno & ""
        rstemp = gClsDA.GetRecords(LSqlQuery)

        ' The body returns on the first row, so the loop only tests whether any row exists. The
        ' reader and the shared db connection are closed on every exit path.
        While rstemp.Read()
            MsgBox("Can't delete !!!" & vbCrLf & vbCrLf & "Transactions exists ...", MsgBoxStyle.Information)
            rstemp.Close()
            db.Close()
            Return False
        End While

        rstemp.Close()
        db.Close()

        LSqlQuery = "select * from trn where (slcd='" & Replace(lslcd, "'", "''") & "' and acno=" & lacno & ")" & _
                                " or (crslcd='" & Replace(lslcd, "'", "''") & "' and cracno=" & lacno & ")"
        rstemp = gClsDA.GetRecords(LSqlQuery)

        While rstemp.Read()
            MsgBox("Can't delete !!!" & vbCrLf & vbCrLf & "Transactions exists ...", MsgBoxStyle.Information)
            rstemp.Close()
            db.Close()
            Return False
        End While

        rstemp.Close()
        db.Close()

        Return True
    End Function

    ''' <summary>
    ''' Lets Enter move focus forward as Tab does and Up move it back with Shift+Tab; Escape is sent
    ''' again as a key.
    ''' </summary>
    Public Sub Checkkeyvalue(ByVal e As System.Windows.Forms.KeyEventArgs)
        'Check which key is pressed....shifts the cursor at Next control if enter is presed
        'and previous control  if Up key is pressed.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.Send("+{tab}")
        ElseIf e.KeyCode = Keys.Escape Then
            SendKeys.Send("{Escape}")
        End If
    End Sub
    ''' <summary>
    ''' "E" encodes one rights character into three; any other Ltype decodes three characters back
    ''' to one. Both modes use the first three characters of the user name, padded with a fixed
    ''' literal, and a lock built from Lcode plus fixed digits, so both directions need the same
    ''' user and code.
    ''' </summary>
    Public Function EncryptSecurityLevel(ByVal Ltype As String, ByVal LRights As String, ByVal Lcode As Long, ByVal Luser As String) As String
        Dim lKey As String
        Dim LsecurityLock As String
        Dim LVal As String
        Dim mCounter As Integer

        On Error GoTo Err_Handler

        If Luser = "" Then Luser = gUser

        If Ltype = "E" Then
            lKey = Left(Luser & "GARROLIN", 3)
            LsecurityLock = Lcode & "479"

            For mCounter = 1 To Len(lKey)
                ' Each character is the key character code plus one lock digit plus the rights
                ' code. With Lcode 12 the lock digits start 1, 2, 4, so each copy of the value
                ' gets a different offset.
                LVal = LVal + Chr((Asc(Mid$(lKey, mCounter, 1)) + Val(Mid$(LsecurityLock, mCounter, 1)) + Asc(LRights)))
            Next

            EncryptSecurityLevel = LVal

        Else
            lKey = Left(Luser & "GARROLIN", 3)
            LsecurityLock = Lcode & "479"

            Dim LVal1 As String
            Dim LVal2 As String
            Dim LVal3 As String

            LVal1 = Chr(((Asc(Mid$(LRights, 1, 1))) - Asc(Mid$(lKey, 1, 1)) - Val(Mid$(LsecurityLock, 1, 1))))
            LVal2 = Chr(((Asc(Mid$(LRights, 2, 1))) - Asc(Mid$(lKey, 2, 1)) - Val(Mid$(LsecurityLock, 2, 1))))
            LVal3 = Chr(((Asc(Mid$(LRights, 3, 1))) - Asc(Mid$(lKey, 3, 1)) - Val(Mid$(LsecurityLock, 3, 1))))

            ' Decoding succeeds only when all three characters give back the same value; otherwise
            ' the result is "N" and error 5 is raised.
            If LVal1 = "" Or LVal1 <> LVal2 Or LVal1 <> LVal3 Then
                EncryptSecurityLevel = "N"
                Err.Raise(5)
            Else
                EncryptSecurityLevel = LVal1
            End If

        End If

        Exit Function

Err_Handler:
        ' For error 5, Resume Next continues after the raise, so the function exits normally with
        ' "N". Other errors show their number and description and end the function.
        Select Case Err.Number
            Case 5
                MsgBox("Security Breach", MsgBoxStyle.Critical)
                Resume Next
            Case Else
                MsgBox(Err.Number & " " & Err.Description)
        End Select

    End Function


    ''' <summary>
    ''' "E" adds the matching key character code plus the 1-based position to each character, and
    ''' any other Ltype subtracts the same amounts, so decoding needs the same gCompName. The key is
    ''' padded and cut to ten characters.
    ''' </summary>
    Public Function EncryptPassword(ByVal lPass As String, ByVal Ltype As String) As String
        Dim mLen As Integer, mCounter As Integer
        Dim mVal1 As String, mVal2 As String
        Dim mKey As String
        mLen = Len(lPass)

        mKey = Left(gCompName & "ESPLESPLES", 10)
        For mCounter = 1 To mLen
            mVal1 = Mid$(lPass, mCounter, 1)
            ' Key positions wrap every ten characters, so the eleventh character uses the first
            ' key character again.
            mVal2 = Mid$(mKey, (mCounter - 1) Mod Len(mKey) + 1, 1)
            If mVal2 = "°" Then mVal2 = "0"
            If Ltype = "E" Then
                EncryptPassword = EncryptPassword & Chr(Asc(mVal1) + Asc(mVal2) + mCounter)
            Else
                EncryptPassword = EncryptPassword & Chr(Asc(mVal1) - Asc(mVal2) - mCounter)
            End If

        Next
    End Function

    ''' <summary>
    ''' Inserts only when no row matches group, subgroup and description, so repeated calls insert
    ''' once. The insert names no columns and relies on the column order group, subgroup, code,
    ''' description.
    ''' </summary>
    Public Sub AddSecurity(ByVal LGroup As String, ByVal LSubGroup As String, ByVal LDesc As String, ByVal Lcode As Integer)
        Dim lTempQ As String
        Dim rsTemp As SqlDataReader
        Dim lSqlTransaction As SqlTransaction
        lTempQ = "select * from security where [group] ='" & Replace(LGroup, "'", "''") & "' and subgroup = '" & Replace(LSubGroup, "'", "''") & "' and [desc] ='" & Replace(LDesc, "'", "''") & "'"
        rsTemp = gClsDA.GetRecords(lTempQ)
        If rsTemp.HasRows Then
            rsTemp.Close()
            db.Close()
            Exit Sub
        Else
            rsTemp.Close()
            ' The connection is reopened here because the transaction is begun on db.
            If db.State = ConnectionState.Closed Then
                Connect()
            End If
            lSqlTransaction = db.BeginTransaction()
            lTempQ = "insert into security  values('" & Replace(LGroup, "'", "''") & "','" & Replace(LSubGroup, "'", "''") & "'," & Lcode & ",'" & Replace(LDesc, "'", "''") & "')"
            gClsDA.InsertUpdateDeleteRecord(lTempQ, lSqlTransaction, 0)
            lSqlTransaction.Commit()
            lSqlTransaction = Nothing
            db.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the user is locked out of Lcode. An existing row locks when it decodes to
    ''' "N", including a failed decode. With no row, a default level is taken from dRights or from
    ''' LDefValue, stored encoded and checked for "N". The user MASTER skips both paths, and
    ''' gMasterRights "Y" clears the lock at the end.
    ''' </summary>
    Public Function SecurityLock(ByVal LUserName As String, ByVal Lcode As Integer, Optional ByVal LDefValue As String = "") As Boolean
        Dim LSqlQuery As String

        Dim rsTempDb As SqlDataReader
        Dim lSqlTransaction As SqlTransaction

        Dim LstatusLevel As String

        LSqlQuery = "select status from securitylevel where username = '" & Replace(Trim(LUserName), "'", "''") & "' and code = " & Lcode
        rsTempDb = gClsDA.GetRecords(LSqlQuery)
        If rsTempDb.HasRows Then
            If LUserName <> "MASTER" Then

                While rsTempDb.Read
                    If EncryptSecurityLevel("D", rsTempDb.Item("status"), Lcode, LUserName) = "N" Then
                        SecurityLock = True
                    End If

                End While
            End If
        Else
            If Not rsTempDb.HasRows And LUserName <> "MASTER" Then
                rsTempDb.Close()
                LSqlQuery = "select drights from users where username='" & Replace(Trim(LUserName), "'", "''") & "'"
                rsTempDb = gClsDA.GetRecords(LSqlQuery)
                rsTempDb.Read()
                ' dRights is decoded with the fixed code 987, so it must have been encoded with
                ' that same code.
                LstatusLevel = EncryptSecurityLevel("D", rsTempDb.Item("dRights"), 987, LUserName)
                rsTempDb.Close()

                If Trim(LDefValue) <> "" Then
                    LstatusLevel = LDefValue
                End If

                If db.State = ConnectionState.Closed Then Connect()
                lSqlTransaction = db.BeginTransaction()

                ' Encoding with Lcode and the user name matches the decode in the first branch on
                ' later calls.
                LSqlQuery = "insert into securitylevel(username,code,status) values ('" & Replace(Trim(LUserName), "'", "''") & "'," & _
                                Lcode & ",'" & EncryptSecurityLevel("E", LstatusLevel, Lcode, LUserName) & "')"
                gClsDA.InsertUpdateDeleteRecord(LSqlQuery, lSqlTransaction, 0)

                If LstatusLevel = "N" Then
                    SecurityLock = True
                End If
                lSqlTransaction.Commit()
                lSqlTransaction = Nothing
                db.Close()

            End If
        End If
        rsTempDb.Close()
        If gMasterRights = "Y" Then SecurityLock = False

    End Function

    'Slip Printing
    Public Sub SlipPrinting(ByVal mSrno As Long, ByVal mRepName As String, Optional ByVal mCharges As Double = 0, Optional ByVal mVehichleType As String = "")
        Dim mCurrency As String = ""
        If mCharges Then
            mCurrency = "Rs. " & mCharges
        End If


        ' Loads the named report from the Reports folder under the application directory and
        ' filters it to the trn record whose trnid equals mSrno.
        gRPT.FileName = My.Application.Info.DirectoryPath & "\Reports\" & mRepName
        ShowHideMessage(True, "R", "")
        GenDsn()
        gRPT.RecordSelectionFormula = "{Trn.trnid} = " & mSrno & ""

        ' Destination 0 opens the viewer and 1 prints one collated copy of all pages. Any other
        ' value does neither, but the message is still hidden.
        If gPrintDestination = 0 Then
            frmViewReport.crvView.ReportSource = gRPT
            frmViewReport.Show()
        ElseIf gPrintDestination = 1 Then
            gRPT.PrintToPrinter(1, True, 0, 0)
        End If
        ShowHideMessage(False, "D", "")
    End Sub
End Module
