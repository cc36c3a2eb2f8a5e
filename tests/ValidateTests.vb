Imports System.IO
Imports ReturnForm52

Public Class ValidateTests

    ''' <summary>
    ''' Each entry is "link to click:label that shows the result:sheet name in the XML and ZIP file
    ''' names", split on ':' in the loop below. Annexure 1 is left out because its example sheet has
    ''' an error, which the bad-sheet test uses.
    ''' </summary>
    ReadOnly GoodSheets As String() = {"LinkMainForm:Linkmain:MainForm", "lnkAnnexure2:LinkAnnx2:Annexure2", "lnkAnnexure3:LinkAnnx3:Annexure3",
        "lnkAnnexure4:LinkAnnx4:Annexure4", "lnkAnnexure5:LinkAnnx5:Annexure5", "lnkAnnexure5a:LinkAnnx5a:Annexure5a", "lnkAnnexure6:LinkAnnx6:Annexure6",
        "lnkAnnexure7:LinkAnnx7:Annexure7", "lnkAnnexure8a:LinkAnnx8a:Annexure8a", "lnkAnnexure8b:LinkAnnx8b:Annexure8b", "lnkAnnexure8c:LinkAnnx8c:Annexure8c",
        "lnkAnnexure8d:LinkAnnx8d:Annexure8d", "lnkAnnexureA:LinkAnnxA:AnnexureA", "lnkAnnexureB:LinkAnnxB:AnnexureB", "lnkAnnexureC:LinkAnnxC:AnnexureC",
        "lnkAnnexureD:LinkAnnxD:AnnexureD", "lnkAnnexureE:LinkAnnxE:AnnexureE", "lnkcommAgent:LinkCommAgent:CommAgent", "lnkBranchDetail:Linkbranchdetail:BranchDetail"}

    <Fact>
    Public Sub ChoosingTheWorkbookShowsItsPathAndSetsTheOutputFolder()
        Using Menu = NewMenu("D")
            Dim Book = Workbook()
            Click(Menu, "LinkLabel1", Dialog:=Menu.OpenFileDialog1, Choose:=Book)
            Assert.Equal(Book, Menu.TextBox1.Text)
            ' DIRName is shared state that every later check writes its XML, ZIP and error folders
            ' under.
            Assert.Equal(Path.GetDirectoryName(Book), Validate.DIRName)
        End Using
    End Sub

    <Fact>
    Public Sub EveryGoodSheetGivesXmlAndAZipThatOpensWithThePassword()
        Using Menu = MenuWithWorkbook("D")
            ' All links run in list order on one menu, so each sheet's files join those of the
            ' earlier sheets in the same folder.
            For Each Sheet In GoodSheets.Select(Function(s) s.Split(":"c))
                Click(Menu, Sheet(0))
                ' The link name is put on both sides so that a failing assert names the sheet.
                Assert.Equal(Sheet(0) & " Success", Sheet(0) & " " & Find(Of LinkLabel)(Menu, Sheet(1)).Text)
                Assert.True(File.Exists(Path.Combine(Validate.DIRName, "XML", "Form52" & Sheet(2) & ".xml")), Sheet(2))
                ' The error folder must still be empty after every sheet, not only after the last.
                Assert.Empty(Directory.GetFiles(Path.Combine(Validate.DIRName, "Form52Errors")))
                ' Each ZIP's first entry is extracted with the password into memory and must hold
                ' XML records.
                Using Zip = Ionic.Zip.ZipFile.Read(Path.Combine(Validate.DIRName, "ZIP", "Form52" & Sheet(2) & ".zip")), Out As New MemoryStream
                    Zip(0).ExtractWithPassword(Out, "ZIP_PASSWORD_PLACEHOLDER")
                    Assert.Contains("<Record>", Text.Encoding.UTF8.GetString(Out.ToArray()))
                End Using
            Next
            Assert.Equal(Color.Green, Menu.lblerr.ForeColor)
            ' Annexure 8c's XML is expected to carry a Printedno element on top of the workbook's
            ' own columns.
            Assert.Contains("<Printedno>", File.ReadAllText(Path.Combine(Validate.DIRName, "XML", "Form52Annexure8c.xml")))
        End Using
    End Sub

    <Fact>
    Public Sub ABadSheetGivesAnErrorFileAndTheGridReValidatesOnceCorrected()
        Using Menu = MenuWithWorkbook("D")
            Click(Menu, "lnkAnnexure1")
            Dim Errors = File.ReadAllText(Path.Combine(Validate.DIRName, "Form52Errors", "Form52Annexure_1.txt"))
            Assert.Contains("Errors in Line Number : 3", Errors)
            Assert.Contains("Used amount Coveded Must be Numeric.", Errors)
            Assert.False(File.Exists(Path.Combine(Validate.DIRName, "XML", "Form52Annexure1.xml")))
            Assert.Equal("Remove Errors", Menu.LinkAnnx1.Text)
            Assert.True(Menu.LinkAnnx1.Enabled)
            Assert.Same(Menu.PB2.ErrorImage, Menu.PB2.Image)
            Assert.Equal(1, Validate.RowErrAnnx1(Validate.RowErrAnnx1.Count - 1))
            Assert.Equal(6, Validate.ColErrAnnx1(Validate.ColErrAnnx1.Count - 1))

            ' Remove Errors opens the shared GridData form on the sheet. The bad cell must be red
            ' and its row's first cell cornflower blue. The same column in row 0 stays unmarked.
            Click(Menu, "LinkAnnx1")
            Dim Grid = Global.ReturnForm52.My.MyProject.Forms.GridData
            Assert.False(Grid.DataGridView1.Columns.Contains("NICSO"))
            Assert.Equal(Color.Red, Grid.DataGridView1.Item(6, 1).Style.BackColor)
            Assert.Equal(Color.CornflowerBlue, Grid.DataGridView1.Item(0, 1).Style.BackColor)
            Assert.Equal(Color.Empty, Grid.DataGridView1.Item(6, 0).Style.BackColor)

            ' Correcting the cell and re-checking must write the sheet's XML and delete its old
            ' error file.
            Grid.DataGridView1.Item(6, 1).Value = "1750"
            Click(Grid, "BtnChkData")
            Assert.StartsWith("XML Files created at", Grid.lblErr.Text)
            Assert.True(File.Exists(Path.Combine(Validate.DIRName, "XML", "Form52Annexure1.xml")))
            Assert.False(File.Exists(Path.Combine(Validate.DIRName, "Form52Errors", "Form52Annexure_1.txt")))
            Click(Grid, "LinkLabel1")
            Assert.False(Grid.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub NextRefusesAnAnnexureOfAnotherTinAndMovesOnWhenAllMatch()
        Using Menu = MenuWithWorkbook("D")
            ' Both XML files must exist before Next can compare them. Annexure E's TIN is then
            ' edited directly on disk.
            Click(Menu, "LinkMainForm")
            Click(Menu, "lnkAnnexureE")
            Dim AnnexureE = Path.Combine(Validate.DIRName, "XML", "Form52AnnexureE.xml")
            Dim Good = File.ReadAllText(AnnexureE)
            File.WriteAllText(AnnexureE, Good.Replace("<DealerTin>10012345678<", "<DealerTin>10099999999<"))
            Messages.Clear()
            Click(Menu, "Button1")
            Assert.Contains("Annexure-E Sheet does not Match with Main Form", String.Join("", Messages))
            ' On refusal the menu stays on tab 0; once all TINs match, Next moves to tab 1 and
            ' fills txtXml.
            Assert.Equal(0, Menu.TabControl1.SelectedIndex)

            File.WriteAllText(AnnexureE, Good)
            Click(Menu, "Button1")
            Assert.Equal(1, Menu.TabControl1.SelectedIndex)
            ' Backslashes in the menu's path are turned into '/' so it can be compared with
            ' Path.Combine's separator.
            Assert.Equal(Path.Combine(Validate.DIRName, "XML"), Menu.txtXml.Text.Replace("\", "/"))
        End Using
    End Sub

    ''' <summary>
    ''' Runs one of Validate's sheet checks, as the menu does, on Rows in a new folder with its
    ''' Form52Errors, XML and ZIP; each rule is "type:length:name". Returns the check's result.
    ''' </summary>
    Private Function RunCheck(ByVal Check As String, ByVal Root As String, ByVal Rules As String(), ByVal ParamArray Rows As Object()()) As Boolean
        ' Folder is a field so that Output can read the files of the last RunCheck. Each call gets
        ' a new folder through Workbook, whose copied book is not used.
        Folder = Path.GetDirectoryName(Workbook())
        ' The check writes into these three subfolders, which must exist beforehand.
        For Each Name In {"Form52Errors", "XML", "ZIP"}
            Directory.CreateDirectory(Path.Combine(Folder, Name))
        Next
        Dim Table As New DataTable
        ' One untyped column is added per cell of the first row, so later rows may not have more
        ' cells.
        For Each Cell In Rows(0)
            Table.Columns.Add()
        Next
        ' For row sheets, each row holds one field, with its value in the second cell, checked by
        ' the rule of the same index. For grid checks, one row holds all fields in rule order.
        For Each Row In Rows
            Table.Rows.Add(Row)
        Next
        ' These are four parallel lists with one entry per rule. Tags is the name with its spaces
        ' removed, so "Dealer TIN" gives "DealerTIN".
        Dim Types As New ArrayList, Lengths As New ArrayList, Names As New ArrayList, Tags As New ArrayList
        For Each Rule In Rules.Select(Function(r) r.Split(":"c))
            Types.Add(Rule(0))
            Lengths.Add(Rule(1))
            Names.Add(Rule(2))
            Tags.Add(Rule(2).Replace(" ", ""))
        Next
        ' fso1 is shared, so it is set before every check that writes its files through it.
        Validate.fso1 = New Scripting.FileSystemObject
        ' The check is found by name as a shared method of Validate and given seven arguments in
        ' this order. True means every value passed.
        Return CBool(GetType(Validate).GetMethod(Check).Invoke(Nothing, New Object() {Table, Types, Lengths, Names, Tags, Root, Folder}))
    End Function

    Private Folder As String

    Private Function Output(ByVal Name As String) As String
        Return File.ReadAllText(Path.Combine(Folder, Name))
    End Function

    <Fact>
    Public Sub RowSheetsCheckEachRowByItsOwnRuleAndReportABlankDate()
        Dim Rules = {"TIN:11:Dealer TIN", "AYear:9:Assessment Year", "Number:4:Amount", "Date:10:Taxperiod"}
        ' Both faults end up in one error file named from Root: "12345" is too long for a limit of
        ' 4, and Taxperiod is blank.
        Assert.False(RunCheck("ChkMainForm", "Main_Form", Rules, {"", "10012345678"}, {"", "2009-2010"}, {"", "12345"}, {"", ""}))
        Assert.Contains("Length of Amount Must be maximum 4", Output("Form52Errors/Form52Main_Form.txt"))
        Assert.Contains("Taxperiod cannot be Blank", Output("Form52Errors/Form52Main_Form.txt"))

        ' Take(3) drops the date rule, so Annexure 8d is checked on three rows only.
        Assert.False(RunCheck("ChkAnnx8d", "Annexure_8d", Rules.Take(3).ToArray(), {"", "10012345678"}, {"", "2009-2010"}, {"", "12345"}))
        Assert.Contains("Length of Amount Must be maximum 4", Output("Form52Errors/Form52Annexure_8d.txt"))
    End Sub

    <Fact>
    Public Sub GridChecksPadTheDealerTinFirstAndReportABlankDate()
        Dim Rules = {"TIN:11:Dealer TIN", "AYear:9:Assessment Year", "Date:10:Work Date"}
        ' This passes even with a ten-digit dealer TIN and the date "5/3/2010", which FuncDate
        ' alone refuses for length.
        Assert.True(RunCheck("CheckGridValues", "Annexure_8c", Rules, {"1001234567", "2009-2010", "5/3/2010"}))
        Assert.False(RunCheck("CheckGridValues", "Annexure_8c", Rules, {"10012345678", "2009-2010", ""}))
        Assert.Contains("Work Date cannot be Blank", Output("Form52Errors/Form52Annexure_8c.txt"))
    End Sub

    <Fact>
    Public Sub TextWithAngleBracketsReadsBackFromTheXml()
        ' Angle brackets in a Char field pass the check. They must come back unchanged when
        ' DataSet reads the XML, so the file has to hold them as escaped text.
        Assert.True(RunCheck("CheckValues", "Annexure_a", {"TIN:11:Dealer TIN", "AYear:9:Assessment Year", "Char:20:Remarks"}, {"10012345678", "2009-2010", "a < b > c"}))
        Dim Xml As New DataSet
        Xml.ReadXml(Path.Combine(Folder, "XML", "Form52AnnexureA.xml"))
        ' Rows are read from the "Record" table, and the column is named by the rule's tag.
        Assert.Equal("a < b > c", Xml.Tables("Record").Rows(0)("Remarks"))
    End Sub

End Class
