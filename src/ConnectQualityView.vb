Imports System.Net.NetworkInformation

Namespace Connection_quality

    ''' <summary>
    ''' Shows the link speed of the fastest network interface that is up, other than loopback.
    ''' </summary>
    Public Class ConnectQualityView
        Inherits System.Windows.Forms.UserControl

        ''' <summary>
        ''' The label fills the whole control, so its text is all the control shows. It is set once
        ''' in the constructor and never refreshed.
        ''' </summary>
        Friend WithEvents lblQuality As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft, .Font = New Font("Verdana", 8.25!, FontStyle.Bold)}

        Public Sub New()
            Controls.Add(lblQuality)
            Dim Speed As Long = 0
            For Each Nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                If Nic.OperationalStatus = OperationalStatus.Up AndAlso Nic.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                    Try
                        ' Speed is in bits per second. If reading Speed throws for an interface,
                        ' that interface is skipped and the running maximum stays as it was.
                        Speed = Math.Max(Speed, Nic.Speed)
                    Catch ex As Exception
                    End Try
                End If
            Next
            ' Integer division truncates, so 1,000,000,000 shows "1000 Mbps". Any nonzero speed
            ' below 1,000,000 shows "0 Mbps", not "No Link".
            lblQuality.Text = If(Speed > 0, "Link Speed : " & (Speed \ 1000000) & " Mbps", "Link Speed : No Link")
        End Sub
    End Class

End Namespace
