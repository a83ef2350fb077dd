' The two dialogs as a calling program uses them, with the Excel stand-in.
Imports BatchPrintSW

<TestFixture>
Public Class DialogTests

    ''' <summary>
    ''' Sets the ";"-separated workbook list that creating the Excel Application reads, before the
    ''' form is built and shown.
    ''' </summary>
    Private Function NewPicker(ByVal sWorkbooks As String) As FormFoundExelFiles
        Environment.SetEnvironmentVariable("EXCEL_WORKBOOKS", sWorkbooks)
        Dim frm As New FormFoundExelFiles
        frm.Show()
        Return frm
    End Function

    <Test>
    Public Sub PickerListsWorkbooksAndHandsBackTheChoice()
        ' Book1 has no folder, so its Path is empty and it is expected as \Book1; personal.xls in
        ' XLSTART is expected to be left out, while PERSONAL.XLSB in another folder stays.
        Dim frm As FormFoundExelFiles = NewPicker("C:\Jobs\Parts.xlsx;Book1;C:\XLSTART\personal.xls;C:\Jobs\PERSONAL.XLSB")
        Dim lstFiles As ListBox = frm.Controls("ListBox1")
        Assert.AreEqual({"C:\Jobs\Parts.xlsx", "\Book1", "C:\Jobs\PERSONAL.XLSB"}, lstFiles.Items)
        lstFiles.SelectedIndex = 1
        ' Picking an item puts the workbook's name in Tag without the leading backslash, and hides
        ' the form.
        Assert.AreEqual("Book1", frm.Tag)
        Assert.IsFalse(frm.Visible)
        ' The hidden form still reacts, and Tag takes the newer choice.
        lstFiles.SelectedIndex = 0
        Assert.AreEqual("C:\Jobs\Parts.xlsx", frm.Tag)
        frm.Close()
    End Sub

    <Test>
    Public Sub PickerListsNothingWhenNoWorkbookIsOpen()
        ' The variable is set but holds only empty entries, so Excel connects with no workbooks.
        Dim frm As FormFoundExelFiles = NewPicker(";")
        Assert.AreEqual(0, CType(frm.Controls("ListBox1"), ListBox).Items.Count)
        frm.Close()
    End Sub

    <Test>
    Public Sub CancelHidesThePickerWithoutTag()
        Dim frm As FormFoundExelFiles = NewPicker("Book1")
        CType(frm.Controls("btnCancel"), Button).PerformClick()
        Assert.IsFalse(frm.Visible)
        Assert.IsNull(frm.Tag)
        frm.Close()
    End Sub

    <Test>
    Public Sub ConnectFailsWhenExcelIsNotRunning()
        ' With the variable unset, the Application constructor throws, so ConnectToExcel returns
        ' 0.
        Environment.SetEnvironmentVariable("EXCEL_WORKBOOKS", Nothing)
        Assert.AreEqual(0, New Base.clsExcel().ConnectToExcel(True, True, True, True))
    End Sub

    <Test>
    Public Sub PickerOpensWhereItWasClosed()
        Dim frm As FormFoundExelFiles = NewPicker("Book1")
        ' The test expects closing to save these bounds and a new picker to restore them.
        frm.SetBounds(40, 50, 500, 300)
        frm.Close()
        frm = NewPicker("Book1")
        Assert.AreEqual(New System.Drawing.Rectangle(40, 50, 500, 300), frm.Bounds)
        frm.Close()
    End Sub

    <Test>
    Public Sub ClosingThePickerLogsEnd()
        Dim sLog As String = System.IO.Path.Combine(Application.UserAppDataPath, "ErrorLog.txt")
        ' Deleting first keeps entries from earlier runs from passing the check.
        System.IO.File.Delete(sLog)
        NewPicker("Book1").Close()
        ' WriteToErrorLog puts a tab on each side of the title.
        StringAssert.Contains(vbTab & "End" & vbTab, System.IO.File.ReadAllText(sLog))
    End Sub

    <Test>
    Public Sub ErrorFormShowsTheErrorAndAnswersThroughTag()
        Dim frm As New frmError(New Exception("Disk full"))
        frm.Show()
        StringAssert.EndsWith(" has encoutered a problem", frm.Text)
        Assert.AreEqual("Disk full", frm.Controls("Label1").Text)
        ' An exception's message goes into both the label and the text box.
        Assert.AreEqual("Disk full", frm.Controls("TextBox1").Text)
        CType(frm.Controls("btnCancel"), Button).PerformClick()
        Assert.AreEqual("End", frm.Tag)
        frm = New frmError("No Excel file was chosen.")
        frm.Show()
        Assert.AreEqual("No Excel file was chosen.", frm.Controls("Label1").Text)
        ' A plain message fills only the label.
        Assert.AreEqual("", frm.Controls("TextBox1").Text)
        CType(frm.Controls("btnContinue"), Button).PerformClick()
        Assert.AreEqual("Continue", frm.Tag)
    End Sub

End Class
