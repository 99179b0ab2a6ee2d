' Stand-in for the Winsock ActiveX control (AxMSWinsockLib.AxWinsock): there is no COM here. It gives
' this machine's own host name and IPv4 address, and takes what the form designer sets.
Namespace AxMSWinsockLib
    Public Class AxWinsock
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public Sub New()
            Visible = False ' the control has no face at run time
        End Sub

        Public Property OcxState As System.Windows.Forms.AxHost.State

        Public ReadOnly Property LocalHostName As String
            Get
                Return System.Net.Dns.GetHostName()
            End Get
        End Property

        Public ReadOnly Property LocalIP As String
            Get
                For Each Address In System.Net.Dns.GetHostAddresses(System.Net.Dns.GetHostName())
                    If Address.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then Return Address.ToString
                Next
                Return System.Net.IPAddress.Loopback.ToString
            End Get
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
