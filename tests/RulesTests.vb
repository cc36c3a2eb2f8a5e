Imports System.IO
Imports ReturnForm52

''' <summary>
''' Calls Validate's shared checks directly. Each returns an empty string when the value passes, and
''' otherwise a message naming the field by the label given as the third argument. The second
''' argument is the required or maximum length.
''' </summary>
Public Class RulesTests

    <Fact>
    Public Sub TinMustBeTheDealersElevenDigits()
        ' TinGlobal is shared state that FuncTin compares against. It must be set before these
        ' calls, and any test that changes it affects them.
        Validate.TinGlobal = "10012345678"
        Assert.Equal("", Validate.FuncTin("10012345678", 11, "Dealer TIN"))
        Assert.Contains("Dealer TIN cannot be Blank", Validate.FuncTin("", 11, "Dealer TIN"))
        ' A well-formed TIN that differs from TinGlobal by its last digit is refused, so the TIN
        ' must match exactly.
        Assert.Contains("Invalid Dealer TIN", Validate.FuncTin("10012345679", 11, "Dealer TIN"))
        Assert.Contains("Length of Dealer TIN Must be 11", Validate.FuncTin("100123456789", 11, "Dealer TIN"))
        Assert.Contains("Must be Numeric.", Validate.FuncTin("1001234567A", 11, "Other TIN"))
        ' FuncSTin, used for another party's TIN, refuses the value held in TinGlobal.
        Assert.Contains("should be different from Dealer TIN", Validate.FuncSTin("10012345678", 11, "Purchaser TIN"))
    End Sub

    <Fact>
    Public Sub AssessmentYearIsTheSheetsYearInTheFormYyyyYyyy()
        ' YearGlobal is also shared, and it is set before each group of FuncYear calls that rely
        ' on it.
        Validate.YearGlobal = "2009-2010"
        Assert.Equal("", Validate.FuncYear("2009-2010", 9, "Assessment Year"))
        Assert.Contains("cannot be Blank", Validate.FuncYear("", 9, "Assessment Year"))
        ' "2009-2011" is refused even though it equals YearGlobal. So a year range is checked for
        ' more than equality with YearGlobal.
        Validate.YearGlobal = "2009-2011"
        Assert.Contains("Invalid Assessment Year", Validate.FuncYear("2009-2011", 9, "Assessment Year"))
        Validate.YearGlobal = "2009/2010"
        ' A value without the hyphen gets the format message. The next call shows that a
        ' well-formed year unequal to YearGlobal is called invalid.
        Assert.Contains("Must be in the format 2009-2010", Validate.FuncYear("2009/2010", 9, "Assessment Year"))
        Assert.Contains("Invalid Assessment Year", Validate.FuncYear("2009-2010", 9, "Assessment Year"))
    End Sub

    <Fact>
    Public Sub DatesAreDdMmYyyy()
        ' Slashes and hyphens both pass as separators. A one-digit day or month fails on length,
        ' as the last assert shows, not on format.
        Assert.Equal("", Validate.FuncDate("05/03/2010", 10, "Date"))
        Assert.Equal("", Validate.FuncDate("05-03-2010", 10, "Date"))
        Assert.Contains("Date cannot be Blank", Validate.FuncDate("", 10, "Date"))
        Assert.Contains("Must be in dd/mm/yyyy format.", Validate.FuncDate("2010/03/05", 10, "Date"))
        Assert.Contains("Day must be between 1 and 31.", Validate.FuncDate("32/03/2010", 10, "Date"))
        Assert.Contains("Month must be between 1 and 12.", Validate.FuncDate("05/13/2010", 10, "Date"))
        ' Day and month here are valid, so only the year 0000 causes this refusal.
        Assert.Contains("Year is Wrong.", Validate.FuncDate("05/03/0000", 10, "Date"))
        Assert.Contains("Length of Date", Validate.FuncDate("5/3/2010", 10, "Date"))
    End Sub

    <Fact>
    Public Sub NumbersAreNonNegativeWithinLengthAndWithoutSpecialCharacters()
        ' "12345.50" fits a limit of 8, so the decimal point counts toward the length.
        Assert.Equal("", Validate.FuncNumericChkWithMaxLen("12345.50", 8, "Amount"))
        Assert.Contains("Amount cannot be Blank", Validate.FuncNumericChkWithMaxLen("", 8, "Amount"))
        Assert.Contains("Amount cannot be Negative", Validate.FuncNumericChkWithMaxLen("-5", 8, "Amount"))
        ' A thousands separator counts as a special character, so amounts must be given without
        ' grouping.
        Assert.Contains("should not contain special characters", Validate.FuncNumericChkWithMaxLen("1,000", 8, "Amount"))
        Assert.Contains("Length of Amount Must be maximum 4", Validate.FuncNumericChkWithMaxLen("12345", 4, "Amount"))
        Assert.Contains("Amount Must be Numeric.", Validate.FuncNumericChkWithMaxLen("12a", 8, "Amount"))
        ' FuncWithNegValues is the variant that accepts a leading minus.
        Assert.Equal("", Validate.FuncWithNegValues("-500", 8, "Amount"))
    End Sub

    <Fact>
    Public Sub CharactersAreWithinLengthAndCodesFromTheirList()
        ' Unlike the numeric and date checks, FuncCharChk passes an empty value, and it allows
        ' commas and spaces.
        Assert.Equal("", Validate.FuncCharChk("", 5, "Name"))
        Assert.Equal("", Validate.FuncCharChk("A, B", 5, "Name"))
        Assert.Contains("Length of Name Must be maximum 5", Validate.FuncCharChk("ABCDEF", 5, "Name"))
        ' Each of these five characters is refused on its own inside a value that is otherwise
        ' short enough.
        For Each Bad In {"A&B", "A*B", "A#B", "A;B", "A'B"}
            Assert.Contains("Name should not contain special characters", Validate.FuncCharChk(Bad, 5, "Name"))
        Next
        ' The codes are matched regardless of case, since "p" and "nv" pass.
        Assert.Equal("", Validate.FuncSaleOrPurchase("p", 1, "Type (S/P)"))
        Assert.Contains("Must be either S or P", Validate.FuncSaleOrPurchase("X", 1, "Type (S/P)"))
        Assert.Equal("", Validate.FuncVatOrNonVat("nv", 2, "Vat"))
        Assert.Contains("Must be either V or NV or AT", Validate.FuncVatOrNonVat("X", 2, "Vat"))
    End Sub

    <Fact>
    Public Sub AnotherFileNameOrAMissingMarkerIsRefused()
        ' The example workbook passes with 10 as the third argument, but the same call with 9
        ' fails.
        Dim Book = Workbook()
        Assert.True(Validate.ChkValidExcelFile(Book, "Annexure_e", 10))
        Assert.False(Validate.ChkValidExcelFile(Book, "Annexure_e", 9))
        Using Menu = NewMenu("D")
            ' Only the file name changes, from ReturnForm52.xlsx to Return.xlsx, so the refusal
            ' below comes from the name alone. No XML folder may be created for a refused file.
            Dim Other = Path.Combine(Path.GetDirectoryName(Book), "Return.xlsx")
            File.Move(Book, Other)
            Click(Menu, "LinkLabel1", Dialog:=Menu.OpenFileDialog1, Choose:=Other)
            Messages.Clear()
            Click(Menu, "lnkAnnexureE")
            Assert.Equal({"Sorry, Incorrect file selected"}, Messages)
            Assert.False(Directory.Exists(Path.Combine(Path.GetDirectoryName(Book), "XML")))
        End Using
    End Sub

End Class
