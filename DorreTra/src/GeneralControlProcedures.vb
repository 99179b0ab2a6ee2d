''' <summary>
''' Shared form and input helpers used across the screens. Forms open as MDI children, and grids get
''' a bold header font plus a color scheme picked by a mode code. Group names and parent codes are
''' found by walking the groupmst "under" chain, issuing a fresh query per level and closing the
''' reader and db before the next one. TextBox keystrokes are filtered by returning the key code, or
''' 0 to drop it. A status-bar progress message is toggled on MainScreen.
''' </summary>
Module GeneralControlProcedures
    Public Sub ShowForm(ByRef Lform As Form, ByRef LMDI As Form)
        ' The parent is set before Show so the form opens inside the MDI container.
        Lform.MdiParent = LMDI
        Lform.Show()
    End Sub
    Public Sub SetGridLayout(ByRef LGrid As DataGridView, ByVal LMode As String, Optional ByVal LHeaderFontSize As Byte = 12)
        With LGrid
            .ColumnHeadersDefaultCellStyle.Font = New Font(LGrid.Font.Name, LHeaderFontSize, FontStyle.Bold)
            ' Each code sets its own colors. "L" changes only the text color, and an unknown code
            ' leaves colors as they were while still applying the header font.
            Select Case LMode
                Case "S"
                    .ForeColor = System.Drawing.Color.DarkGreen
                    .BackgroundColor = System.Drawing.Color.BurlyWood
                    .DefaultCellStyle.BackColor = System.Drawing.Color.AliceBlue
                    .DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Chocolate
                    .DefaultCellStyle.SelectionForeColor = System.Drawing.Color.AntiqueWhite
                Case "D"
                    .ForeColor = System.Drawing.Color.Navy
                    .BackgroundColor = System.Drawing.Color.DarkGoldenrod
                    .DefaultCellStyle.BackColor = System.Drawing.Color.LavenderBlush
                    .DefaultCellStyle.SelectionBackColor = System.Drawing.Color.PaleGreen
                    .DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Navy
                Case "L"
                    .ForeColor = System.Drawing.Color.LemonChiffon
                Case "T"
                    .ForeColor = System.Drawing.Color.Navy
                    .DefaultCellStyle.BackColor = System.Drawing.Color.MintCream
                    .DefaultCellStyle.SelectionBackColor = System.Drawing.Color.PaleGreen
                    .DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Crimson
                Case "BL"
                    .ForeColor = System.Drawing.Color.Navy
                    .DefaultCellStyle.BackColor = System.Drawing.Color.MintCream
                    .DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Navy
                    .DefaultCellStyle.SelectionForeColor = System.Drawing.Color.MintCream
                Case "BA"
                    .ForeColor = System.Drawing.Color.Maroon
                    .DefaultCellStyle.BackColor = System.Drawing.Color.Beige
                    .DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Maroon
                    .DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Beige
                Case "O"
                    .ForeColor = System.Drawing.Color.DarkSlateBlue
                    .DefaultCellStyle.BackColor = System.Drawing.Color.Khaki
                    .DefaultCellStyle.SelectionBackColor = System.Drawing.Color.DarkSlateBlue
                    .DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Khaki
                Case "M"
                    .ForeColor = System.Drawing.Color.Indigo
                    .DefaultCellStyle.BackColor = System.Drawing.Color.NavajoWhite
                    .DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Indigo
                    .DefaultCellStyle.SelectionForeColor = System.Drawing.Color.NavajoWhite
            End Select
        End With
    End Sub

    Public Sub GetUnder(ByVal LCode As Long, ByRef LLbx As ListBox, Optional ByVal LStart As Boolean = False)
        Dim LGroups(0) As String, LRc As SqlClient.SqlDataReader, i As Short, Lnt As Short, LSql As String, j As Short

        LLbx.Items.Clear()

        ' i counts the levels found. Each pass looks up the current code, stores its name, moves
        ' LCode to its parent, grows the array and jumps back to Agn. The walk stops when a code
        ' has no row.
        i = 0
Agn:
        LSql = "Select name,under from groupmst where code = " & LCode
        LRc = gClsDA.GetRecords(LSql)
        Do While LRc.Read
            ' Earlier entries get one more "-" per level climbed, so the starting group ends up
            ' most indented and the top ancestor has none.
            If i > 0 Then
                For j = 0 To i - 1
                    LGroups(j) = "-" & LGroups(j)
                Next
            End If
            LGroups(i) = LRc.Item("Name").ToString
            LCode = LRc.Item("Under")
            i = i + 1
            ReDim Preserve LGroups(i)
            LRc.Close() : db.Close()
            GoTo Agn
        Loop
        LRc.Close() : db.Close()

        ' The last array slot is always empty, so UBound equals the level count. Entries are added
        ' top ancestor first. Example: A under B under C gives "--A","-B","C". With LStart False,
        ' "C","-B" are listed; with LStart True, "--A" follows. A single level with LStart False
        ' adds nothing.
        If i > 0 Then
            For Lnt = 0 To UBound(LGroups) - IIf(LStart, 1, 2)
                i = UBound(LGroups) - Lnt - 1
                LLbx.Items.Add(LGroups(i))
            Next
        End If
    End Sub
    Public Function GetUnderCode(ByVal LCode As Long) As Double
Agn:
        Dim LRc As SqlClient.SqlDataReader, LSql As String
        ' The walk continues only while the code is above 1000. It returns the first code that is
        ' 1000 or less, or that has no row. Example: 1500 under 1200 under 5 returns 5.
        LSql = "Select under from groupmst where code > 1000 and code = " & LCode
        LRc = gClsDA.GetRecords(LSql)
        Do While LRc.Read
            LCode = LRc.Item("Under")
            LRc.Close() : db.Close()
            GoTo Agn
        Loop
        LRc.Close() : db.Close()
        Return LCode

    End Function
    ''' <summary>
    ''' Meant for KeyPress: the key code is returned, and also written back through ByRef, or 0 to
    ''' reject it.
    ''' </summary>
    Public Function ConvNum(ByRef LStrValue As Integer, ByRef LTextBox As TextBox, Optional ByVal AllowDouble As Boolean = False, Optional ByVal LockMinus As Boolean = True) As Integer
        Select Case LStrValue
            Case Asc("-")
                If LockMinus Then LStrValue = 0
                If InStr(LTextBox.Text, "-") > 0 Then LStrValue = 0
                ' A minus is accepted only at the start of the text, or into an empty box, and
                ' only once.
                If Len(LTextBox.Text) > 0 And LTextBox.SelectionStart > 0 Then LStrValue = 0
            Case Asc(".")
                ' A decimal point needs AllowDouble and must not already appear in the text.
                If AllowDouble = False Then LStrValue = 0
                If InStr(LTextBox.Text, ".") > 0 Then LStrValue = 0
            Case Else
                ' Backspace and Enter pass so editing and submit still work.
                If Not (Chr(LStrValue) Like "[0-9]" Or LStrValue = Keys.Back Or LStrValue = Keys.Enter) Then LStrValue = 0
        End Select
        Return LStrValue
    End Function
    Function CharCheck(ByVal LStrValue As String, Optional ByVal LVal As String = "YN") As Char
        ' The pattern "[" & LVal & "]" matches one character from LVal, so with "YN" a typed "y"
        ' passes and is returned uppercased.
        LStrValue = UCase(LStrValue)
        If Not (LStrValue Like "[" & LVal & "]" Or LStrValue = Chr(Keys.Back) Or LStrValue = Chr(Keys.Enter)) Then LStrValue = ""

        Return CChar(LStrValue)
    End Function
    Public Sub SelText(ByRef txt As TextBox, Optional ByVal LStart As Integer = 0, Optional ByVal LLength As Long = 0)
        ' A length of 0 means the whole text length.
        If LLength = 0 Then LLength = Len(txt.Text)
        txt.SelectionStart = LStart
        txt.SelectionLength = LLength
    End Sub
    Public Sub ShowHideMessage(Optional ByVal LShow As Boolean = False, Optional ByVal LType As String = "D", Optional ByVal LMessage As String = "")
        ' Hiding widens the message panel by 100 and showing narrows it by 100, so each show call
        ' needs one hide call or the width drifts.
        If Not LShow Then
            MainScreen.stsProgress.Visible = False
            MainScreen.stsMessage.Width = MainScreen.stsMessage.Width + 100
            MainScreen.stsMessage.Text = ""
        Else
            MainScreen.stsProgress.Visible = True
            MainScreen.stsMessage.Width = MainScreen.stsMessage.Width - 100
            ' Only "D" and "R" have default texts. Any other type with no message shows blank
            ' text.
            If LMessage = "" Then
                Select Case LType
                    Case "D" : LMessage = "Generating Data"
                    Case "R" : LMessage = "Generating Report"
                End Select
            End If
            MainScreen.stsMessage.Text = LMessage
        End If
        ' Lets the status bar repaint at once, before the caller's long-running work holds the UI
        ' thread.
        Application.DoEvents()

    End Sub
End Module
