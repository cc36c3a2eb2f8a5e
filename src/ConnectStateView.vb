Imports System.Net.NetworkInformation

Namespace ConnectState

    ''' <summary>
    ''' Shows whether this machine has a network interface that is up, other than loopback.
    ''' </summary>
    Public Class ConnectStateView
        Inherits System.Windows.Forms.UserControl

        Friend WithEvents lblState As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft, .Font = New Font("Verdana", 8.25!, FontStyle.Bold)}

        Public Sub New()
            Controls.Add(lblState)
            ' The filter runs only once, when the control is created, so the label shows the
            ' interfaces as they were at that moment.
            Dim Up = NetworkInterface.GetAllNetworkInterfaces().Where(Function(n) n.OperationalStatus = OperationalStatus.Up AndAlso n.NetworkInterfaceType <> NetworkInterfaceType.Loopback).ToList()
            If Up.Count > 0 Then
                ' Up(0) is the first match in the order GetAllNetworkInterfaces returns. Other
                ' connected interfaces are not named.
                lblState.Text = "Network : Connected (" & Up(0).Name & ")"
                lblState.ForeColor = Color.Green
            Else
                lblState.Text = "Network : Not Connected"
                lblState.ForeColor = Color.Red
            End If
        End Sub
    End Class

End Namespace
