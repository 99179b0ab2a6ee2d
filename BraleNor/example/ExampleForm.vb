' A small form with one BraleNor box for each mode the library offers.
Public Class ExampleForm
    Inherits Form

    ''' <summary>
    ''' Top of the next caption and box; each AddBox call moves it 40 pixels down, so the first pair
    ''' sits at 12, the second at 52 and the eighth at 292.
    ''' </summary>
    Private _top As Integer = 12

    Shared Sub Main()
        ' Runs the message loop on a new ExampleForm and returns when that form closes.
        Application.Run(New ExampleForm)
    End Sub

    Public Sub New()
        Text = "BraleNor example"
        ' Eight rows of 40 pixels put the last box at 292 to 316, inside this height.
        ClientSize = New Size(520, 400)

        ' b is reused: each AddBox call places a new label and box under the previous pair and
        ' returns the box, which the following statements then set up.
        Dim b As BraleNor.BraleNor
        b = AddBox("Alfa (letters only)") : b.CheckKey = BraleNor.BraleNor._CheckKey.Alfa
        b = AddBox("AlfaNumeric, mandatory, min length 3") : b.CheckKey = BraleNor.BraleNor._CheckKey.AlfaNumeric
        b.Mandatory = True : b.MinLength = 3
        b = AddBox("Numeric, minus and decimal (#0.00)") : b.CheckKey = BraleNor.BraleNor._CheckKey.Numeric
        b.AllowMinus = True : b.AllowDecimalSeparator = True : b.CheckValidation = BraleNor.BraleNor._CheckValidation.NumberValidation
        b = AddBox("Date, dot separator, AutoSkip") : b.CheckKey = BraleNor.BraleNor._CheckKey.DateNumeric
        b.DateSeparator = BraleNor.BraleNor._DateSeparator.Dot : b.CheckValidation = BraleNor.BraleNor._CheckValidation.DateValidation
        b.AutoSkip = True
        b = AddBox("Custom characters ABC") : b.CheckKey = BraleNor.BraleNor._CheckKey.CustomCharacterString
        b.CustomCharacterString = "ABC" : b.CheckValidation = BraleNor.BraleNor._CheckValidation.CustomCharacterStringValidation
        b = AddBox("Format 00000 on leaving") : b.CheckKey = BraleNor.BraleNor._CheckKey.Numeric
        b.RegularExpression = "00000" : b.CheckValidation = BraleNor.BraleNor._CheckValidation.RegularExpressionValidation
        b = AddBox("Free text, Right/Left arrow keys") : b.AdditionalNextKey = BraleNor.BraleNor._AdditionalNextKey.RightArrow
        b.AdditionalBackKey = BraleNor.BraleNor._AdditionalBackKey.LeftArrrow
        b = AddBox("Number, mandatory (not 0)") : b.CheckKey = BraleNor.BraleNor._CheckKey.Numeric
        b.Mandatory = True : b.CheckValidation = BraleNor.BraleNor._CheckValidation.NumberValidation
    End Sub

    Private Function AddBox(ByVal caption As String) As BraleNor.BraleNor
        Dim l As New Label
        ' The caption starts 3 pixels below the box's top and is 230 wide, so it ends at 242,
        ' before the box at 250.
        l.Text = caption : l.SetBounds(12, _top + 3, 230, 20)
        Dim b As New BraleNor.BraleNor
        b.SetBounds(250, _top, 250, 24)
        Controls.Add(l) : Controls.Add(b)
        _top += 40
        Return b
    End Function
End Class
