' Drives the control through its own event methods, as the form's message loop would.
Public Class Box
    Inherits BraleNor.BraleNor

    ' The tooltip a refused check shows needs a form around the box.
    Sub New()
        Dim f As New Form
        f.Controls.Add(Me)
    End Sub

    ' The character the control lets through, or ChrW(0) when it refuses the key.
    Function Press(ByVal key As Char) As Char
        ' A refusal is seen only when KeyChar becomes ChrW(0); a control that just set Handled
        ' would seem to take the key.
        Dim e As New KeyPressEventArgs(key)
        OnKeyPress(e)
        Return e.KeyChar
    End Function

    ' True when the control refuses to lose the focus.
    Function Validate() As Boolean
        Dim e As New CancelEventArgs
        OnValidating(e)
        Return e.Cancel
    End Function

    Sub DoKeyDown(ByVal k As Keys)
        OnKeyDown(New KeyEventArgs(k))
    End Sub

    Sub DoEnter()
        OnEnter(EventArgs.Empty)
    End Sub

    Sub DoLeave()
        OnLeave(EventArgs.Empty)
    End Sub
End Class

Public Class BraleNorTests

    ''' <summary>
    ''' Each row is mode, AllowMinus, AllowDecimalSeparator, text, caret, key and taken. A minus
    ''' needs AllowMinus, the caret at 0 and no minus yet: with "5" and the caret at 0 it is taken,
    ''' but it is refused at 1 or with "-5". A point needs AllowDecimalSeparator and is taken only
    ''' once, so "5.1" refuses another.
    ''' </summary>
    <Theory>
    <InlineData(K.Alfa, False, False, "", 0, "a"c, True)>
    <InlineData(K.Alfa, False, False, "", 0, "1"c, False)>
    <InlineData(K.AlfaNumeric, False, False, "", 0, "7"c, True)>
    <InlineData(K.AlfaNumeric, False, False, "", 0, "-"c, False)>
    <InlineData(K.Numeric, False, False, "", 0, "5"c, True)>
    <InlineData(K.Numeric, False, False, "", 0, "x"c, False)>
    <InlineData(K.Numeric, False, False, "", 0, "-"c, False)>
    <InlineData(K.Numeric, True, False, "5", 0, "-"c, True)>
    <InlineData(K.Numeric, True, False, "5", 1, "-"c, False)>
    <InlineData(K.Numeric, True, False, "-5", 0, "-"c, False)>
    <InlineData(K.Numeric, False, False, "5", 1, "."c, False)>
    <InlineData(K.Numeric, False, True, "5", 1, "."c, True)>
    <InlineData(K.Numeric, False, True, "5.1", 3, "."c, False)>
    Sub KeyFilter(ByVal mode As K, ByVal minus As Boolean, ByVal dec As Boolean, ByVal text As String, ByVal caret As Integer, ByVal key As Char, ByVal taken As Boolean)
        ' The caret is set once Text holds the row's text, so the position falls within it.
        Dim b As New Box With {.CheckKey = mode, .AllowMinus = minus, .AllowDecimalSeparator = dec, .Text = text}
        b.SelectionStart = caret
        Assert.Equal(If(taken, key, ChrW(0)), b.Press(key))
    End Sub

    ''' <summary>
    ''' The same backspace is refused by KeyPress alone in Alfa mode and let through once KeyDown
    ''' has seen Keys.Back, so the control carries state from one event to the next.
    ''' </summary>
    <Fact>
    Sub BackSpacePassesTheFilterOnlyAfterItsKeyDown()
        Dim b As New Box With {.CheckKey = K.Alfa}
        Assert.Equal(ChrW(0), b.Press(ChrW(8)))
        b.DoKeyDown(Keys.Back)
        Assert.Equal(ChrW(8), b.Press(ChrW(8)))
    End Sub

    <Fact>
    Sub BackSpaceThatMovesBackLeavesTheNextKeyChecked()
        ' After a Back key down with AdditionalBackKey on BackSpace, the next key is still
        ' filtered: "1" stays refused in Alfa mode.
        Dim b As New Box With {.CheckKey = K.Alfa, .AdditionalBackKey = BraleNor.BraleNor._AdditionalBackKey.BackSpace}
        ' Mono's SendKeys throws InvalidCastException while another test's tooltip is the active window.
        Try
            b.DoKeyDown(Keys.Back)
        Catch ex As InvalidCastException
        End Try
        Assert.Equal(ChrW(0), b.Press("1"c))
    End Sub

    ''' <summary>
    ''' Each row is separator kind, text, key and taken. A separator needs some text and the chosen
    ''' kind, and Mixed takes any kind. A third separator is refused, as after "09/09/1" or
    ''' "09.09-1", while digits are still taken.
    ''' </summary>
    <Theory>
    <InlineData(S.Slash, "09", "/"c, True)>
    <InlineData(S.Slash, "09", "."c, False)>
    <InlineData(S.Slash, "", "a"c, False)>
    <InlineData(S.Dot, "09", "."c, True)>
    <InlineData(S.Hyphen, "09", "-"c, True)>
    <InlineData(S.Space, "09", " "c, True)>
    <InlineData(S.Mixed, "09.", "-"c, True)>
    <InlineData(S.Slash, "09/09", "/"c, True)>
    <InlineData(S.Slash, "09/09/1", "/"c, False)>
    <InlineData(S.Mixed, "09.09-1", "/"c, False)>
    <InlineData(S.Slash, "09/09/1", "9"c, True)>
    Sub DateKeysTakeTwoSeparatorsOfTheChosenKind(ByVal sep As S, ByVal text As String, ByVal key As Char, ByVal taken As Boolean)
        Dim b As New Box With {.CheckKey = K.DateNumeric, .DateSeparator = sep, .Text = text}
        Assert.Equal(If(taken, key, ChrW(0)), b.Press(key))
    End Sub

    ''' <summary>
    ''' The key is cased before the list check. Under Upper, "a" passes as "A" for "ABC"; under
    ''' Normal it stays "a" and is refused. With no list, "y" passes as "Y" and "a" is refused.
    ''' </summary>
    <Theory>
    <InlineData(CharacterCasing.Upper, "ABC", "a"c, "A"c)>
    <InlineData(CharacterCasing.Lower, "abc", "A"c, "a"c)>
    <InlineData(CharacterCasing.Normal, "ABC", "a"c, ChrW(0))>
    <InlineData(CharacterCasing.Upper, Nothing, "y"c, "Y"c)>
    <InlineData(CharacterCasing.Upper, Nothing, "a"c, ChrW(0))>
    Sub CustomKeysFollowTheCasing(ByVal casing As CharacterCasing, ByVal list As String, ByVal key As Char, ByVal result As Char)
        Dim b As New Box With {.CheckKey = K.CustomCharacterString, .CharacterCasing = casing, .CustomCharacterString = list}
        Assert.Equal(result, b.Press(key))
    End Sub

    ''' <summary>
    ''' Each row is Mandatory, CheckValidation, MinLength, text and refused. A mandatory box refuses
    ''' blanks ("  ") and, under NumberValidation, also "0". MinLength 3 refuses "ab". The "ABC"
    ''' list takes repeats ("ABBA") but not "X", and "2024-13-45" fails DateValidation.
    ''' </summary>
    <Theory>
    <InlineData(True, V.No, 0, "  ", True)>
    <InlineData(True, V.No, 0, "0", False)>
    <InlineData(True, V.NumberValidation, 0, "0", True)>
    <InlineData(True, V.NumberValidation, 0, "3", False)>
    <InlineData(False, V.No, 3, "ab", True)>
    <InlineData(False, V.No, 3, "abc", False)>
    <InlineData(False, V.DateValidation, 0, "2024-12-31", False)>
    <InlineData(False, V.DateValidation, 0, "2024-13-45", True)>
    <InlineData(False, V.NumberValidation, 0, "-1.5", False)>
    <InlineData(False, V.NumberValidation, 0, "12a", True)>
    <InlineData(False, V.CustomCharacterStringValidation, 0, "ABBA", False)>
    <InlineData(False, V.CustomCharacterStringValidation, 0, "ABX", True)>
    Sub ValidationRefusesToLeave(ByVal mandatory As Boolean, ByVal check As V, ByVal minLength As Integer, ByVal text As String, ByVal refused As Boolean)
        Dim b As New Box With {.Mandatory = mandatory, .CheckValidation = check, .MinLength = minLength, .CustomCharacterString = "ABC", .Text = text}
        Assert.Equal(refused, b.Validate())
    End Sub

    ''' <summary>
    ''' Under RegularExpressionValidation without decimals, "00000" acts as a format, so "42" shows
    ''' as "00042". With AllowDecimalSeparator the text gets two rounded decimals ("3.456" becomes
    ''' "3.46"), even when that format is set as well.
    ''' </summary>
    <Theory>
    <InlineData(K.No, False, V.RegularExpressionValidation, "42", "00042")>
    <InlineData(K.Numeric, True, V.No, "3.456", "3.46")>
    <InlineData(K.No, True, V.NumberValidation, "7", "7.00")>
    <InlineData(K.Numeric, True, V.RegularExpressionValidation, "42", "42.00")>
    Sub LeavingFormatsTheNumber(ByVal mode As K, ByVal dec As Boolean, ByVal check As V, ByVal text As String, ByVal shown As String)
        Dim b As New Box With {.CheckKey = mode, .AllowDecimalSeparator = dec, .CheckValidation = check, .RegularExpression = "00000", .Text = text}
        b.Validate()
        Assert.Equal(shown, b.Text)
    End Sub

    <Fact>
    Sub DecimalsStayWhenValidatedTwiceInACommaCulture()
        Dim old = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            Dim b As New Box With {.CheckKey = K.Numeric, .AllowDecimalSeparator = True, .Text = "3.456"}
            ' In de-DE the point groups thousands, so a second pass that read "3.46" by the
            ' culture would see 346. The text must stay "3.46" after both passes.
            b.Validate() : b.Validate()
            Assert.Equal("3.46", b.Text)
        Finally
            ' Restores the culture so that German number rules do not reach later tests on this
            ' thread.
            Threading.Thread.CurrentThread.CurrentCulture = old
        End Try
    End Sub

    ''' <summary>
    ''' Each row is ErrorMessage and the message expected. A given message is thrown as it is, while
    ''' a blank one gives "Invalid expression".
    ''' </summary>
    <Theory>
    <InlineData("Bad code", "Bad code")>
    <InlineData(" ", "Invalid expression")>
    Sub AFailingCheckThrowsTheErrorMessage(ByVal message As String, ByVal thrown As String)
        ' "z-a" is no valid Like range, so the character check fails.
        Dim b As New Box With {.CheckValidation = V.CustomCharacterStringValidation, .CustomCharacterString = "z-a", .ErrorMessage = message, .Text = "b"}
        ' xUnit's Assert.Throws(Of Exception) passes only for exactly Exception, not for a
        ' subclass.
        Assert.Equal(thrown, Assert.Throws(Of Exception)(Function() b.Validate()).Message)
    End Sub

    ''' <summary>
    ''' Enter gives LemonChiffon, or MistyRose when Mandatory; Leave gives LightCyan either way.
    ''' </summary>
    <Theory>
    <InlineData(False, "LemonChiffon")>
    <InlineData(True, "MistyRose")>
    Sub FocusColoursOnEnterAndLeave(ByVal mandatory As Boolean, ByVal focused As String)
        Dim b As New Box With {.Mandatory = mandatory}
        b.DoEnter()
        Assert.Equal(Color.FromName(focused), b.BackColor)
        b.DoLeave()
        Assert.Equal(Color.LightCyan, b.BackColor)
    End Sub

    <Fact>
    Sub DateNumericSetsMaxLengthAndPattern()
        ' MinLength starts at 12 to show that DateNumeric resets it to 0. MaxLength 10 is the
        ' length of "__/__/____".
        Dim b As New Box With {.MinLength = 12}
        b.CheckKey = K.DateNumeric
        Assert.Equal({10, 0}, {b.MaxLength, CInt(b.MinLength)})
        Assert.Equal("__/__/____", b.RegularExpression)
        Assert.Equal(S.Slash, b.DateSeparator)
        b.CheckKey = K.Alfa
        Assert.Equal(32767, b.MaxLength)
        Assert.Equal("", b.RegularExpression)
    End Sub
End Class
