''' <summary>
''' Drives Form1's buttons through the Ui helpers and checks the hosted viewer's name and open flag,
''' its inner text box, tool strip and title label. Each test starts from a freshly shown form with
''' no document. Edits set the text box directly, which marks the document dirty through its
''' TextChanged handler.
''' </summary>
Public Class ViewerTests
    Inherits FormTest

    <Theory>
    <InlineData("btnCreateWord", "Untitled.doc", "Word")>
    <InlineData("btnCreateExcel", "Untitled.xls", "Excel")>
    <InlineData("btnCreatePpt", "Untitled.ppt", "PowerPoint")>
    Public Sub CreateStartsAnEmptyDocumentOfItsType(button As String, name As String, application As String)
        Click(Form, button)
        Assert.True(Viewer(Form).IsOpened)
        Assert.Equal(name, Viewer(Form).DocumentName)
        Assert.Equal("", Part(Of TextBox)(Form).Text)
        ' The tool strip's only item names the application found from the document's extension, so
        ' .xls gives Excel.
        Assert.Equal(application, Part(Of ToolStrip)(Form).Items(0).Text)
    End Sub

    <Fact>
    Public Sub OpenLocalFileShowsTheChosenFile()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".xls")
        File.WriteAllText(path, "a;b")
        ' The open dialog gets the full path typed into its file name box and is confirmed.
        Click(Form, "btnOpenLocal", path)
        Assert.Equal(IO.Path.GetFileName(path), Viewer(Form).DocumentName)
        Assert.Equal("a;b", Part(Of TextBox)(Form).Text)
    End Sub

    <Fact>
    Public Sub ButtonsThatNeedADocumentDoNothingWithoutOne()
        ' With no document open, none of these shows a message box, so Click returns Nothing. The
        ' checks below confirm that no state changed either.
        For Each button In {"btnShowToolbars", "btnIsDirty", "btnPrintOut", "btnPrintPreview", "btnProtect", "btnPlaySlide", "SavetoServer"}
            Assert.Null(Click(Form, button))
        Next
        Assert.True(Viewer(Form).Toolbars)
        Assert.Equal("", Part(Of Label)(Form).Text)
        Assert.False(Part(Of TextBox)(Form).ReadOnly)
    End Sub

    <Fact>
    Public Sub ShowHideToolbarsTogglesTheToolStrip()
        Click(Form, "btnCreateExcel")
        Click(Form, "btnShowToolbars")
        Assert.False(Viewer(Form).Toolbars)
        Assert.False(Part(Of ToolStrip)(Form).Visible)
        Click(Form, "btnShowToolbars")
        Assert.True(Part(Of ToolStrip)(Form).Visible)
    End Sub

    <Fact>
    Public Sub ShowHideTitlebarTogglesWithOrWithoutADocument()
        ' Titlebar is toggled before any document exists, and the hidden state must survive
        ' CreateNew, since Hold leaves ShowTitle untouched.
        Click(Form, "btnShowTitlebar")
        Assert.False(Viewer(Form).Titlebar)
        Click(Form, "btnCreateWord")
        Assert.False(Part(Of Label)(Form).Visible)
        Click(Form, "btnShowTitlebar")
        Assert.True(Part(Of Label)(Form).Visible)
    End Sub

    <Fact>
    Public Sub IsDirtyTellsWhetherTheDocumentWasEdited()
        Click(Form, "btnCreateWord")
        ' Hold resets Dirty after loading the text, so a new document starts unmodified.
        Assert.Equal("The document hasn't been modified.", Click(Form, "btnIsDirty"))
        Part(Of TextBox)(Form).Text = "edited"
        Assert.Equal("The document has been modified.", Click(Form, "btnIsDirty"))
    End Sub

    <Fact>
    Public Sub PrintOutAndPlaySlideShowSayWhatTheyDid()
        Click(Form, "btnCreatePpt")
        Click(Form, "btnPrintOut")
        ' The title joins the document name and the latest status with " - ".
        Assert.Equal("Untitled.ppt - printed", Part(Of Label)(Form).Text)
        Click(Form, "btnPlaySlide")
        Assert.Equal("Untitled.ppt - slide show played", Part(Of Label)(Form).Text)
    End Sub

    <Theory>
    <InlineData("btnPrintPreview", "btnExitPreview")>
    <InlineData("btnProtect", "btnUnprotect")>
    Public Sub PreviewAndProtectMakeTheDocumentReadOnlyUntilUndone(enter As String, leave As String)
        Click(Form, "btnCreateWord")
        Click(Form, enter)
        ' ReadOnly is Protect or Preview, so either one alone locks the text box.
        Assert.True(Part(Of TextBox)(Form).ReadOnly)
        Click(Form, leave)
        Assert.False(Part(Of TextBox)(Form).ReadOnly)
    End Sub

    <Fact>
    Public Sub CloseDropsTheDocument()
        Click(Form, "btnCreateWord")
        Click(Form, "btnClose")
        Assert.False(Viewer(Form).IsOpened)
        ' Close leaves IsOpened false, which hides the text box.
        Assert.False(Part(Of TextBox)(Form).Visible)
    End Sub

    <Fact>
    Public Sub SaveAsWritesTheDocumentToTheChosenFile()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".doc")
        Click(Form, "btnCreateWord")
        Part(Of TextBox)(Form).Text = "saved text"
        Click(Form, "btnSaveAs", path)
        Assert.Equal("saved text", File.ReadAllText(path))
        Assert.Equal(IO.Path.GetFileName(path), Viewer(Form).DocumentName)
        ' Saving clears the dirty flag even though the text was edited after creation.
        Assert.Equal("The document hasn't been modified.", Click(Form, "btnIsDirty"))
    End Sub
End Class
