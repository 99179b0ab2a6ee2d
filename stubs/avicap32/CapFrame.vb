' Stands in for the camera's picture: the frame that the avicap32 stand-in (libavicap32.so)
' copies to the clipboard on WM_CAP_EDIT_COPY. Each frame shows the time it was taken.
Public Class Frame
    Public Shared Sub Copy()
        Dim bmp As New Bitmap(320, 240)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.DarkSlateGray)
            g.DrawRectangle(Pens.White, 10, 10, 299, 219)
            g.DrawString(Date.Now.ToString("dd-MMM-yyyy HH:mm:ss.fff"), New Font(FontFamily.GenericSansSerif, 14), Brushes.White, 20, 104)
        End Using
        ' Under Mono only a DataObject copied to the clipboard reads back as a Bitmap.
        Clipboard.SetDataObject(New DataObject(bmp), True)
    End Sub
End Class
