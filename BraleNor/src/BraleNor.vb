Imports System.ComponentModel
Imports System.Windows.Forms.Keys

Partial Public Class BraleNor

#Region "Properties"

#Region "Enumerations"
#Region "Enums"

    ''' <summary>
    ''' Defines the values of additional keys to go to the previous control in the tab-order.
    ''' </summary>
    
    Public Enum _AdditionalBackKey
        ''' <summary>
        ''' No additional keys can be used.
        ''' </summary>
        No = 0
        ''' <summary>
        ''' The BackSpace key can be used.
        ''' </summary>
        BackSpace = Keys.Back
        ''' <summary>
        ''' The Left Arrow key can be used.
        ''' </summary>
        LeftArrrow = Keys.Left
        ''' <summary>
        ''' The Up Arrow key can be used.
        ''' </summary>
        UpperArrow = Keys.Up
    End Enum

    ''' <summary>
    ''' Defines the values of additional keys to go to the next control in the tab-order.
    ''' </summary>
    
    Public Enum _AdditionalNextKey
        ''' <summary>
        ''' No additional keys can be used.
        ''' </summary>
        No = 0
        ''' <summary>
        ''' The key #Carriage return# can be used.
        ''' </summary>
        CarriageReturn
        ''' <summary>
        ''' The right arrow key can be used.
        ''' </summary>
        RightArrow
        ''' <summary>
        ''' The down key can be used.
        ''' </summary>
        DownArrow
    End Enum

    ''' <summary>
    ''' Defines how the keys in the BraleNor must be checked.
    ''' </summary>
    
    Public Enum _CheckKey
        ''' <summary>
        ''' Automatic checking of the keys in BraleNor is turned off.
        ''' </summary>
        No = 0
        ''' <summary>
        ''' Only alphabetically keys are allowed [A-Za-z]
        ''' </summary>
        Alfa
        ''' <summary>
        ''' Only alfanumeric keys are allowed [A-Za-Z0-9]
        ''' </summary>
        AlfaNumeric
        ''' <summary>
        ''' Only values with the format [09/09/1999] allowed.
        ''' </summary>
        DateNumeric
        ''' <summary>
        ''' Only numeric keys are allowed [0-9] NOTE: [.] and [-] accord with property AllowDecimalSeparator and AllowMinus.
        ''' </summary>
        Numeric
        ''' <summary>
        ''' Only keys, listed in CustomCharacterString, are allowed [x]
        ''' </summary>
        ''' <remarks>
        ''' CustomCharacterString must have vallue.
        ''' </remarks>
        CustomCharacterString
    End Enum

    ''' <summary>
    ''' Defines what kind of validation is required.
    ''' </summary>
    
    Public Enum _CheckValidation
        ''' <summary>
        ''' Automatic validation of BraleNor is turned off.
        ''' </summary>
        No = 0
        ''' <summary>
        ''' BraleNor checks that it is a date.
        ''' </summary>
        DateValidation
        ''' <summary>
        ''' BraleNor checks is a number is filled in.
        ''' </summary>
        NumberValidation
        ''' <summary>
        ''' BraleNor checks if the string is listed in CustomCharacterString.
        ''' </summary>
        ''' <remarks>
        ''' CustomCharacterString must have vallue.
        ''' </remarks>
        CustomCharacterStringValidation
        ''' <summary>
        ''' BraleNor formats the numeric value with the pattern in RegularExpression. 
        ''' </summary>
        ''' <remarks>
        ''' RegularExpression must have vallue.
        ''' </remarks>
        RegularExpressionValidation
    End Enum

    ''' <summary>
    ''' Defines the separator.
    ''' </summary>
    Public Enum _DateSeparator
        ''' <summary>
        ''' Any of the separators can be used.
        ''' </summary>
        Mixed = 0
        ''' <summary>
        ''' Only the dot separater is allowed.
        ''' </summary>
        Dot
        ''' <summary>
        ''' Only the slash separator is allowed.
        ''' </summary>
        Slash
        ''' <summary>
        ''' Only the minus separator is allowed.
        ''' </summary>
        Hyphen
        ''' <summary>
        ''' Only the space is allowed.
        ''' </summary>
        Space
    End Enum

#End Region 'Enums
#End Region 'Enumerations

#Region "Members"

    ''' <summary>
    ''' Determines which color the backcolor of BraleNor is during focus
    ''' </summary>
    <Category("GARROLIN"), _
    Description("The background color of a FocusedTextBox control when it has the focus"), _
    DefaultValue(GetType(Color), "LemonChiffon")> _
    Public Property EnterFocusColor() As Color
        Get
            ' The colour is kept as Object so that "never set" is Nothing; the getter then returns
            ' Nothing, which as a Color is Color.Empty. Once set, it is never Nothing again.
            If _enterFocusColor Is Nothing Then
                Return Nothing
            End If

            Return DirectCast(_enterFocusColor, Color)
        End Get
        Set(ByVal value As Color)
            _enterFocusColor = value
        End Set
    End Property
    Private _enterFocusColor As Object

    ''' <summary>
    ''' Determines which color the backcolor of mandotary active BraleNor is during blank
    ''' </summary>
    <Category("GARROLIN"), _
    Description("The background color of a mandatory FocusedTextBox control when it loses the focus and it's blank"), _
    DefaultValue(GetType(Color), "MistyRose")> _
    Public Property MandatoryColor() As Color
        Get
            Return _mandatoryColor
        End Get
        Set(ByVal value As Color)
            _mandatoryColor = value
        End Set
    End Property
    Private _mandatoryColor As Color

    ''' <summary>
    ''' Determines whether the control can be left blank or not
    ''' </summary>
    <Category("GARROLIN"), _
    Description("Determines whether the control can be left blank or not"), _
    DefaultValue(False)> _
    Public Property Mandatory() As Boolean
        Get
            Return _mandatory
        End Get
        Set(ByVal value As Boolean)
            _mandatory = value
        End Set
    End Property
    Private _mandatory As Boolean

    ''' <summary>
    ''' Allows only those keys that matched with desired patten.
    ''' </summary>
    
    <Category("GARROLIN"), _
    Description("Allows only those keys that matched with desired patten."), _
    DefaultValue(GetType(_CheckKey), "No")> _
    Public Property CheckKey() As _CheckKey
        Get
            Return _chkKey
        End Get
        Set(ByVal value As _CheckKey)
            ' Turning on DateNumeric clears MinLength so it cannot stay above the new MaxLength of
            ' 10, which fits a text like 09/09/1999.
            If value = _CheckKey.DateNumeric Then
                MinLength = 0
                Me.MaxLength = 10
                DateSeparator = _DateSeparator.Slash
                RegularExpression = "__/__/____"
            Else
                Me.MaxLength = 32767
                Me.DateSeparator = _DateSeparator.Mixed
                RegularExpression = ""
            End If
            _chkKey = value
        End Set
    End Property
    Private _chkKey As _CheckKey

    ''' <summary>
    ''' Sets the dateseparator the user can type for DateNumerical KeyCheck.
    ''' </summary>
    
    <Category("GARROLIN"), _
    Description("Sets the dateseparator the user can type for DateNumerical KeyCheck."), _
    DefaultValue(GetType(_DateSeparator), "Slash")> _
    Public Property DateSeparator() As _DateSeparator
        Get
            Return _dateSep
        End Get
        Set(ByVal value As _DateSeparator)
            _dateSep = value
        End Set
    End Property
    Private _dateSep As _DateSeparator

    ''' <summary>
    ''' Permission to use minus sign for numerical values.
    ''' </summary>
    
    <Category("GARROLIN"), _
    Description("Permission to use the minus sign for numerical values."), _
    DefaultValue(GetType(Boolean), "False")> _
    Public Property AllowMinus() As Boolean
        Get
            Return _allowMinus
        End Get
        Set(ByVal value As Boolean)
            _allowMinus = value
        End Set
    End Property
    Private _allowMinus As Boolean

    ''' <summary>
    ''' Permission to use the decimal separator for numerical values.
    ''' </summary>
    
    <Category("GARROLIN"), _
    Description("Permission to use the decimal separator for numerical values."), _
    DefaultValue(GetType(Boolean), "False")> _
    Public Property AllowDecimalSeparator() As Boolean
        Get
            Return _allowDecimalSeparator
        End Get
        Set(ByVal value As Boolean)
            _allowDecimalSeparator = value
        End Set
    End Property
    Private _allowDecimalSeparator As Boolean

    ''' <summary>
    ''' Determines the additional keys to go to the previous control in the tab-order.
    ''' </summary>
    
    <Category("GARROLIN"), _
    Description("Additional keys to set the focus to the previous control in the tab-order."), _
    DefaultValue(GetType(_AdditionalBackKey), "UpperArrow")> _
    Public Property AdditionalBackKey() As _AdditionalBackKey
        Get
            Return _addBackKey
        End Get
        Set(ByVal value As _AdditionalBackKey)
            _addBackKey = value
        End Set
    End Property
    Private _addBackKey As _AdditionalBackKey

    ''' <summary>
    ''' Additional keys to go to the next control in the tab-order.
    ''' </summary>
    
    <Category("GARROLIN"), _
    Description("Additional keys to set the focus to the next control in the tab-order."), _
    DefaultValue(GetType(_AdditionalNextKey), "CarriageReturn")> _
    Public Property AdditionalNextKey() As _AdditionalNextKey
        Get
            Return _addNextKey
        End Get
        Set(ByVal value As _AdditionalNextKey)
            _addNextKey = value
        End Set
    End Property
    Private _addNextKey As _AdditionalNextKey

    ''' <summary>
    ''' Minimal length of the text.
    ''' </summary>
    
    <Category("GARROLIN"), _
    Description("Minimal length of the text. (Validation performs this check)"), _
    DefaultValue(GetType(UInteger), "0")> _
    Public Property MinLength() As UInteger
        Get
            Return _minLength
        End Get
        Set(ByVal value As UInteger)
            ' MinLength may not exceed the current MaxLength, so raise MaxLength first when
            ' setting both.
            If value > MaxLength Then Throw New OverflowException
            _minLength = value
        End Set
    End Property
    Private _minLength As UInteger

    ''' <summary>
    ''' Determines the validation type of the BraleNor.
    ''' </summary>
    
    <Category("GARROLIN"), _
    Description("Sets the validation type of the text of the BraleNor With Validation function you can check if the text is valid."), _
    DefaultValue(GetType(_CheckValidation), "No")> _
    Public Property CheckValidation() As _CheckValidation
        Get
            Return _chkValidation
        End Get
        Set(ByVal value As _CheckValidation)
            _chkValidation = value
        End Set
    End Property
    Private _chkValidation As _CheckValidation

    ''' <summary>
    ''' The format pattern applied to the numeric value by RegularExpressionValidation.
    ''' </summary>
    
    <Category("GARROLIN"), _
    Description("The pattern to match the value with.")> _
    Public Property RegularExpression() As String
        Get
            Return _regularExpression
        End Get
        Set(ByVal value As String)
            _regularExpression = value
        End Set
    End Property
    Private _regularExpression As String

    ''' <summary>
    ''' Sets the ErrorMessage text.
    ''' </summary>
    
    <Category("GARROLIN"), _
    Description("When filled in BraleNor will validate the field automatically and display the ErrorMessage text in a message box if the validation failed.")> _
    Public Property ErrorMessage() As String
        Get
            Return _errorMessage
        End Get
        Set(ByVal value As String)
            _errorMessage = value
        End Set
    End Property
    Private _errorMessage As String

    ''' <summary>
    ''' Restrict the character the user can type to the characters in this string.
    ''' </summary>
    
    <Category("GARROLIN"), _
    Description("Restrict the character the user can type to the characters in this string.")> _
    Public Property CustomCharacterString() As String
        Get
            Return _customCharacterString
        End Get
        Set(ByVal value As String)
            _customCharacterString = value
        End Set
    End Property
    Private _customCharacterString As String

    ''' <summary>
    ''' When maxlength has been reached AutoSkip automatically sets the focus to the next control in the tab-order.
    ''' </summary>
    
    <Category("GARROLIN"), _
    Description("When maxlength has been reached AutoSkip automatically sets the focus to the next control in the tab-order."), _
    DefaultValue(GetType(Boolean), "True")> _
    Public Property AutoSkip() As Boolean
        Get
            Return _autoSkip
        End Get
        Set(ByVal value As Boolean)
            _autoSkip = value
        End Set
    End Property
    Private _autoSkip As Boolean

    ''' <summary>
    ''' when the control receives focus, select the entire text of the control.
    ''' </summary>
    
    <Category("GARROLIN"), _
    Description("When the control receives focus, select the entire text of the control."), _
    DefaultValue(GetType(Boolean), "True")> _
    Public Property SelectionFocus() As Boolean
        Get
            Return _selectionFocus
        End Get
        Set(ByVal value As Boolean)
            _selectionFocus = value
        End Set
    End Property
    Private _selectionFocus As Boolean

#End Region 'Members

#Region "PrivateMembers"

    ''' <summary>
    ''' Background in effect before the last Enter; Leave puts it back.
    ''' </summary>
    Private _backColor As Color
    ''' <summary>
    ''' One-shot flag from KeyDown to the next KeyPress.
    ''' </summary>
    Private _BackEnter As Boolean

#End Region 'Members

#End Region 'Properties

#Region "GARROLINEvents"
#Region "Handles"

    Private Sub BraleNor_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        ' Saved before the focus colour is applied so Leave can restore it. A mandatory field
        ' shows MandatoryColor while focused, whatever its content.
        _backColor = Me.BackColor
        ' While EnterFocusColor has never been set the field holds Nothing and Color.Empty is
        ' used.
        Me.BackColor = If(_enterFocusColor, Color.Empty)
        If Mandatory = True Then Me.BackColor = _mandatoryColor
        ' With SelectionFocus off the caret is placed after the last character; with it on the
        ' whole text is selected.
        Me.SelectionStart = Len(Me.Text)
        If _selectionFocus Then Me.SelectionStart = 0 'Select All Text Option by Enter.
        Me.SelectionLength = Len(Me.Text)
    End Sub


    Private Sub BraleNor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyDown runs before KeyPress. Flagging Back and Return here makes the next KeyPress skip
        ' the character checks, which would otherwise reject the backspace and carriage-return
        ' characters. A Back that moves back has no KeyPress (see below), so it is not flagged.
        If (e.KeyCode = Keys.Back And AdditionalBackKey <> _AdditionalBackKey.BackSpace) Or e.KeyCode = Keys.Return Then _BackEnter = True
        ' Only the BackSpace mapping suppresses the key, so moving back does not also delete a
        ' character; mapped arrow keys still move the caret. "+{TAB}" sends Shift+Tab and "{TAB}"
        ' sends Tab.
        If AdditionalBackKey = _AdditionalBackKey.BackSpace And e.KeyCode = Keys.Back Then SendKeys.Send("+{TAB}") : e.SuppressKeyPress = True
        If AdditionalBackKey = _AdditionalBackKey.LeftArrrow And e.KeyCode = Keys.Left Then SendKeys.Send("+{TAB}")
        If AdditionalBackKey = _AdditionalBackKey.UpperArrow And e.KeyCode = Keys.Up Then SendKeys.Send("+{TAB}")
        ' The _AdditionalNextKey members are plain 1 to 3, not Keys codes as in
        ' _AdditionalBackKey, so each value is tested by member name here.
        If AdditionalNextKey = _AdditionalNextKey.CarriageReturn And e.KeyCode = Keys.Return Then SendKeys.Send("{TAB}")
        If AdditionalNextKey = _AdditionalNextKey.RightArrow And e.KeyCode = Keys.Right Then SendKeys.Send("{TAB}")
        If AdditionalNextKey = _AdditionalNextKey.DownArrow And e.KeyCode = Keys.Down Then SendKeys.Send("{TAB}")
    End Sub


    Private Sub BraleNor_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        If _BackEnter = True Then
            _BackEnter = False
            Exit Sub
        End If

        Select Case CheckKey
            Case _CheckKey.Alfa
                ' A rejected key comes back as an empty string, which becomes the null character
                ' when converted to Char.
                e.KeyChar = CharCheck(e.KeyChar, "a-zA-Z")
            Case _CheckKey.AlfaNumeric
                e.KeyChar = CharCheck(e.KeyChar, "A-Za-z0-9")
            Case _CheckKey.DateNumeric
                e.KeyChar = DateCheck(e.KeyChar)
            Case _CheckKey.Numeric
                e.KeyChar = ConvNum(e.KeyChar, Me)
            Case _CheckKey.CustomCharacterString
                ' The key is changed to the control's casing before the test, so with the default
                ' Upper casing a lowercase key can match an uppercase list.
                If Me.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper Then
                    e.KeyChar = UCase(e.KeyChar)
                ElseIf Me.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower Then
                    e.KeyChar = LCase(e.KeyChar)
                End If
                ' Only Nothing falls back to the Y/N list; an empty CustomCharacterString is used
                ' as given.
                If CustomCharacterString Is Nothing Then
                    e.KeyChar = CharCheck(e.KeyChar, "YN")
                Else
                    e.KeyChar = CharCheck(e.KeyChar, CustomCharacterString)
                End If
        End Select
    End Sub

    Private Sub BraleNor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' This runs on KeyUp, after the character is already in Text. Keys codes for letters and
        ' top-row digits equal those uppercase ASCII characters, and number-pad digits are
        ' NumPad0 to NumPad9, so arrows, Tab, Shift and function keys never cause a skip.
        If Len(Me.Text) = MaxLength And AutoSkip And (ChrW(e.KeyCode) Like "[A-Z0-9]" Or (e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9)) Then SendKeys.Send("{Tab}")
    End Sub


    Private Sub BraleNor_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        Me.BackColor = _backColor
    End Sub


    Private Sub BraleNor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating
        If Mandatory = True Then
            If CheckValidation = _CheckValidation.NumberValidation Then
                ' Val gives 0 for "0", "0.00" or text that does not start with a number, so each
                ' of these counts as blank here.
                If Val(Me.Text) = 0 Then
                    e.Cancel = True
                    TT1.Show("Mandatory", Me, 5000)
                End If
            Else
                If Trim(Me.Text) = "" Then
                    e.Cancel = True
                    TT1.Show("Mandatory", Me, 5000)
                End If
            End If
        End If
        ' MinLength 0 turns this check off. Once a check sets e.Cancel, later checks never clear
        ' it.
        If MinLength <> 0 And Len(Me.Text) < MinLength Then
            e.Cancel = True
            TT1.Show("insert at least " & MinLength & " character", Me, 5000)
        End If

        Try
            Select Case CheckValidation
                Case _CheckValidation.DateValidation
                    ' IsDate follows the current culture's date rules; the hint below only shows
                    ' the expected separators.
                    If IsDate(Trim(Me.Text)) = False Then
                        e.Cancel = True
                        Dim strTemp As String = ""
                        GetDateFormat(strTemp)
                        TT1.Show("Date should be in " & strTemp & " format", Me, 5000)
                    End If

                Case _CheckValidation.NumberValidation
                    If IsNumeric(Trim(Me.Text)) = False Then
                        e.Cancel = True
                        TT1.Show("Enter numbers only", Me, 5000)
                    End If

                Case _CheckValidation.CustomCharacterStringValidation
                    ' CheckCCSVal returns True when the text is invalid.
                    If CheckCCSVal() Then
                        e.Cancel = True
                        TT1.Show("Enter only `" & CustomCharacterString & "` characters", Me, 5000)
                    End If

                Case _CheckValidation.RegularExpressionValidation
                    ' RegularExpression is used as a Format pattern on the leading number, not as
                    ' a regex match. For example, 42 with "00000" becomes "00042".
                    If Trim(RegularExpression) <> "" Then Me.Text = Strings.Format(Val(Me.Text), RegularExpression)
            End Select
            ' This runs after the Select, so it replaces any pattern applied above. The text keeps
            ' "." as decimal separator in every culture, as Val reads it: "3.456" becomes "3.46"
            ' and "abc" becomes "0.00". It also runs when validation has already failed.
            If AllowDecimalSeparator And (CheckKey = _CheckKey.Numeric Or CheckValidation = _CheckValidation.NumberValidation) Then Me.Text = Val(Me.Text).ToString("#0.00", Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception
            ' Any exception above leaves Validating as a new Exception whose message is
            ' ErrorMessage when that has non-blank text, else "Invalid expression"; the original
            ' exception is not kept.
            If Not (Trim(Me.ErrorMessage) = "" Or Me.ErrorMessage Is Nothing) Then
                Throw New Exception(Me.ErrorMessage)
            Else
                Throw New Exception("Invalid expression")
            End If
        End Try
    End Sub
#End Region 'Handles
#End Region

#Region "Methods"

    ''' <summary>
    ''' Gives number according to your requirments
    ''' </summary>
    
    Public Function ConvNum(ByRef LStrValue As String, ByRef LTextBox As TextBox) As String
        ' A minus is kept only when AllowMinus is on, the text has no minus yet, and the box is
        ' empty or the caret is at the start. Only "." counts as decimal separator, and only once.
        Select Case LStrValue
            Case "-"
                If AllowMinus = False Then
                    LStrValue = ""
                End If
                If InStr(LTextBox.Text, "-") > 0 Then
                    LStrValue = ""
                End If
                If Len(LTextBox.Text) > 0 And LTextBox.SelectionStart > 0 Then
                    LStrValue = ""
                End If
            Case "."
                If AllowDecimalSeparator = False Then
                    LStrValue = ""
                End If
                If InStr(LTextBox.Text, ".") > 0 Then
                    LStrValue = ""
                End If
            Case Else
                If LStrValue Like "[0-9]" = False And LStrValue <> Keys.Back.ToString And LStrValue <> Keys.Return.ToString Then
                    LStrValue = ""
                End If
        End Select
        Return LStrValue
    End Function

#Region "CharChecking"

    ''' <summary>
    ''' Determines that second parameter is matched with first parameter.
    ''' </summary>
    
    Public Function CharCheck(ByVal LStrValue As String, Optional ByVal LVal As String = "YN") As Char
        ' LVal is inserted into a Like character list, so it follows Like syntax: "a-z" is a range
        ' and a leading "!" negates the list.
        If LStrValue Like "[" & LVal & "]" = False _
        And LStrValue <> Keys.Back.ToString And LStrValue <> Keys.Return.ToString Then
            LStrValue = ""
        End If
        Return LStrValue
    End Function

    ''' <summary>
    ''' Determines that Second parameter value is match with [1-9] or Date Separator.
    ''' </summary>
    
    Public Function DateCheck(ByVal LStrValue As String) As Char
        Dim i As Integer = 0
        Dim Count As Byte = 0 ' count of separators already typed.
        Dim mysymb As String = "--./ "
        Dim strdate As String = Trim(Me.Text)
        Select Case DateSeparator
            Case _DateSeparator.Dot
                mysymb = "."
            Case _DateSeparator.Hyphen
                mysymb = "--"
            Case _DateSeparator.Slash
                mysymb = "/"
            Case _DateSeparator.Space
                mysymb = " "
        End Select
        ' This counts separators of any of the four kinds already in the trimmed text, wherever
        ' the caret is. After two are found mysymb is cleared and only digits pass. For example,
        ' "09/09" still takes a separator but "09/09/1" does not.
        Do
            If i = 0 Then i = InStr(strdate, ".")
            If i = 0 Then i = InStr(strdate, "-")
            If i = 0 Then i = InStr(strdate, "/")
            If i = 0 Then i = InStr(strdate, " ")
            If i > 0 Then
                strdate = Mid(strdate, i + 1)
                i = 0
                Count = Count + 1
                If Count > 1 Then
                    mysymb = ""
                    Exit Do
                End If
            Else
                Exit Do
            End If
        Loop
        If LStrValue Like "[0-9]" = False _
        And LStrValue Like "[" & mysymb & "]" = False _
        And LStrValue <> Keys.Back.ToString And LStrValue <> Keys.Return.ToString Then
            LStrValue = ""
        End If
        Return LStrValue
    End Function

#End Region 'Checking Char

#Region "Other Methods"

    ''' <summary>
    ''' Gives the date formats which is allowed for GARROLIN.
    ''' </summary>
    
    Private Sub GetDateFormat(ByRef strFormat As String)
        Dim strSep As String = "" 'SeparatorString
        Dim strSecondSep As String = "" 'Secondstring
        Select Case DateSeparator
            Case _DateSeparator.Dot
                strSep = "."
            Case _DateSeparator.Hyphen
                strSep = "-"
            Case _DateSeparator.Slash
                strSep = "/"
            Case _DateSeparator.Space
                strSep = " "
            Case _DateSeparator.Mixed
                ' With Mixed the hint copies the characters at positions 3 and 6 of the trimmed
                ' text, so "09.09-1999" gives "##.##-####". Text shorter than 3 characters yields
                ' "########".
                strSep = Mid(Trim(Text), 3, 1)
                strSecondSep = Mid(Trim(Text), 6, 1)
        End Select
        If strSecondSep = "" Then strSecondSep = strSep
        strFormat = "##" & strSep & "##" & strSecondSep & "####"
    End Sub


    ''' <summary>
    ''' Determines that custom characters of text matched with CustomCharacterString.
    ''' </summary>
    
    Private Function CheckCCSVal() As Boolean
        ' Empty text never enters the loop and the function returns False, so empty text passes
        ' this check.
        For v As Integer = 1 To Len(Me.Text)
            If Mid(Me.Text, v, 1) Like "[" & CustomCharacterString & "]" = False Then
                Return True
            End If
        Next
    End Function

#End Region 'Other Methods

#End Region 'Methods

End Class
