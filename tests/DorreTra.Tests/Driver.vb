''' <summary>
''' The maintenance passwords end the program (End), so their tests start this in a process of its
''' own: it opens the login screen, types the password given and presses OK, answering the boxes that
''' follow with the other arguments; "<close>" closes another modal form after printing its name and title.
''' </summary>
Module Driver
    Sub Main(ByVal Args() As String)
        Ui.Run(Sub()
                   Dim Login As New LoginForm
                   Login.Show()
                   For Each Item In Args.Skip(1)
                       If Item = "<close>" Then
                           Ui.Reply(New Action(Of Form)(Sub(Dialog)
                                                            Console.WriteLine(Dialog.Name & ": " & Dialog.Text)
                                                            Dialog.Close()
                                                        End Sub))
                       Else
                           Ui.Reply(Item)
                       End If
                   Next
                   Login.txtPass.Text = Args(0)
                   Login.OK.PerformClick()
               End Sub)
    End Sub
End Module
