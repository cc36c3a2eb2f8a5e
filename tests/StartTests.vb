''' <summary>
''' Opens a dealer menu and checks two things. The two FC-only tabs must be missing from
''' TabControl1. Both connection views must be visible, and the first child of each must start with
''' its own label prefix.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub DealerMenuHasNoReportTabsAndShowsConnectionViews()
        Using Menu = NewMenu("D")
            Dim Tabs = Find(Of TabControl)(Menu, "TabControl1").TabPages.Cast(Of TabPage)().Select(Function(p) p.Text).ToList()
            Assert.Contains("Validate Excel and Create ZIP", Tabs)
            Assert.DoesNotContain("Print Reports", Tabs)
            Assert.DoesNotContain("Temporary Receipt/Zero Return", Tabs)
            For Each View As String In {"ConnectStateView1", "ConnectQualityView1"}
                Dim Shown = Find(Of UserControl)(Menu, View)
                Assert.True(Shown.Visible)
                Assert.StartsWith(If(View = "ConnectStateView1", "Network : ", "Link Speed : "), Shown.Controls(0).Text)
            Next
        End Using
    End Sub

End Class
