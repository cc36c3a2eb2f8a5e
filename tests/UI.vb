Imports System.Reflection

''' <summary>
''' Drives the program's forms the way a user would: raises a control's own click events, and
''' answers the message boxes and dialogs that a handler opens, recording what they said.
''' </summary>
Public Module UI

    Public ReadOnly Messages As New List(Of String)

    Public Function NewMenu(ByVal UserType As String) As ReturnForm52.MenuPage
        Dim Menu As New ReturnForm52.MenuPage()
        ' The stand-in service that tests/run starts, in place of the department's address.
        Field(Menu, "FileUploadRef").Url = Environment.GetEnvironmentVariable("RF52_SERVICE")
        Menu.SetUserType(UserType)
        Menu.Show()
        Application.DoEvents()
        Return Menu
    End Function

    ''' <summary>A fresh copy of the example workbook, alone in a new folder.</summary>
    Public Function Workbook() As String
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "rf52-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Folder)
        Dim Book As String = IO.Path.Combine(Folder, "ReturnForm52.xlsx")
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "example", "ReturnForm52.xlsx"), Book)
        Return Book
    End Function

    ''' <summary>A menu with the example workbook chosen through "Select Excel File to ZIP".</summary>
    Public Function MenuWithWorkbook(ByVal UserType As String) As ReturnForm52.MenuPage
        Dim Menu = NewMenu(UserType)
        Click(Menu, "LinkLabel1", Dialog:=Menu.OpenFileDialog1, Choose:=Workbook())
        Return Menu
    End Function

    ''' <summary>A menu whose XML folder holds the main form and two annexures, made on the Validate tab, with Next pressed.</summary>
    Public Function MenuReadyToUpload(ByVal UserType As String) As ReturnForm52.MenuPage
        Dim Menu = MenuWithWorkbook(UserType)
        For Each Link In {"LinkMainForm", "lnkAnnexure2", "lnkAnnexureE"}
            Click(Menu, Link)
        Next
        Click(Menu, "Button1")
        Menu.txtPwd.Text = "dealer123"
        Menu.txtPan.Text = "ABCDE1234F"
        Return Menu
    End Function

    Public Function Find(Of T As Control)(ByVal Owner As Control, ByVal Name As String) As T
        Return CType(Owner.Controls.Find(Name, True)(0), T)
    End Function

    ''' <summary>Raises the control's click (a LinkLabel's LinkClicked) through its protected On* method.</summary>
    Public Sub Click(ByVal Owner As Control, ByVal Name As String, Optional ByVal Answer As DialogResult = DialogResult.OK, Optional ByVal Dialog As FileDialog = Nothing, Optional ByVal Choose As String = Nothing)
        Dim Target As Control = Find(Of Control)(Owner, Name)
        ' As a user must, first bring up the tab page that holds the control.
        Dim Page As Control = Target
        While Page IsNot Nothing AndAlso Not TypeOf Page Is TabPage
            Page = Page.Parent
        End While
        If Page IsNot Nothing Then CType(Page.Parent, TabControl).SelectedTab = CType(Page, TabPage)
        Application.DoEvents()
        Using New Answering(Answer, Dialog, Choose)
            If TypeOf Target Is LinkLabel Then
                Invoke(Target, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(CType(Target, LinkLabel).Links(0)))
            Else
                Invoke(Target, "OnClick", EventArgs.Empty)
            End If
        End Using
    End Sub

    Public Sub Invoke(ByVal Target As Object, ByVal Method As String, ByVal ParamArray Args() As Object)
        Try
            Dim Type As Type = Target.GetType()
            While Type.GetMethod(Method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public) Is Nothing
                Type = Type.BaseType
            End While
            Type.GetMethod(Method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Target, Args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    ''' <summary>A field of Target's own class or of a class it inherits, private ones included.</summary>
    Public Function Field(ByVal Target As Object, ByVal Name As String) As Object
        Dim Type As Type = Target.GetType()
        While Type.GetField(Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public) Is Nothing
            Type = Type.BaseType
        End While
        Return Type.GetField(Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Target)
    End Function

    ''' <summary>
    ''' While alive, closes every message box with Answer, keeping its text in Messages, and
    ''' answers Dialog, once it shows, by typing Choose into it and pressing its Open button.
    ''' </summary>
    Private Class Answering
        Implements IDisposable
        Private WithEvents Tick As New Timer With {.Interval = 50}
        Private ReadOnly Answer As DialogResult
        Private ReadOnly Dialog As FileDialog
        Private ReadOnly Choose As String

        Public Sub New(ByVal Answer As DialogResult, ByVal Dialog As FileDialog, ByVal Choose As String)
            Me.Answer = Answer
            Me.Dialog = Dialog
            Me.Choose = Choose
            Tick.Start()
        End Sub

        Private Sub Tick_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Tick.Tick
            If Dialog IsNot Nothing Then
                Dim Shown As Form = Field(Dialog, "form")
                If Shown IsNot Nothing AndAlso Shown.Visible Then
                    CType(Field(Dialog, "fileNameComboBox"), ComboBox).Text = Choose
                    UI.Invoke(Dialog, "OnClickOpenSaveButton", Nothing, EventArgs.Empty)
                End If
            End If
            For Each Open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If Open.GetType().Name = "MessageBoxForm" Then
                    Messages.Add(CStr(Field(Open, "msgbox_text")))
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
