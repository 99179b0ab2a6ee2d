''' <summary>
''' Shows a report on screen when control.PrintDest is 0 (SlipPrinting sets crvView.ReportSource).
''' </summary>
Public Class frmViewReport
End Class
