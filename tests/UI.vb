Imports System.Reflection

''' <summary>
''' Drives the program's forms the way a user would: raises a control's own click events, and
''' answers the message boxes and dialogs that a handler opens, recording what they said.
''' </summary>
Public Module UI

    Public ReadOnly Messages As New List(Of String)

    Public Function NewMenu(ByVal UserType As String) As ReturnForm52.MenuPage
        Dim Menu As New ReturnForm52.MenuPage()
        Menu.SetUserType(UserType)
        Menu.Show()
        Application.DoEvents()
        Return Menu
    End Function

    Public Function Find(Of T As Control)(ByVal Owner As Control, ByVal Name As String) As T
        Return CType(Owner.Controls.Find(Name, True)(0), T)
    End Function

    ''' <summary>Raises the control's click (a LinkLabel's LinkClicked) through its protected On* method.</summary>
    Public Sub Click(ByVal Owner As Control, ByVal Name As String, Optional ByVal Answer As DialogResult = DialogResult.OK)
        Dim Target As Control = Find(Of Control)(Owner, Name)
        Using New Answering(Answer)
            If TypeOf Target Is LinkLabel Then
                Invoke(Target, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(CType(Target, LinkLabel).Links(0)))
            Else
                Invoke(Target, "OnClick", EventArgs.Empty)
            End If
        End Using
    End Sub

    Public Sub Invoke(ByVal Target As Object, ByVal Method As String, ByVal ParamArray Args() As Object)
        Try
            Target.GetType().GetMethod(Method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Target, Args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    ''' <summary>While alive, closes every message box with Answer, keeping its text in Messages.</summary>
    Private Class Answering
        Implements IDisposable
        Private WithEvents Tick As New Timer With {.Interval = 50}
        Private ReadOnly Answer As DialogResult

        Public Sub New(ByVal Answer As DialogResult)
            Me.Answer = Answer
            Tick.Start()
        End Sub

        Private Sub Tick_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Tick.Tick
            For Each Open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If Open.GetType().Name = "MessageBoxForm" Then
                    Messages.Add(CStr(Open.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Open)))
                    Open.DialogResult = Answer
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Tick.Stop()
            Tick.Dispose()
        End Sub
    End Class

End Module
