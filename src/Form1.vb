''' <summary>
''' Runs a form whose buttons drive one hosted viewer control, AxOfficeViewer1. The buttons create
''' blank documents by ProgID, open files from a dialog or a fixed remote address, toggle toolbars
''' and the title bar, check for changes, print and preview, save, protect, run a slide show, and
''' upload by HTTP post. Every handler works on that same control, which holds the open document,
''' and most handlers first check IsOpened and silently do nothing when no document is loaded. Only
''' the create, remote-open and upload handlers catch exceptions and show them in a message box. The
''' upload must call the control's HTTP methods in a fixed order.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' The load handler is empty, so the control starts in whatever state the designer gave it.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnCreateWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateWord.Click
        Try
            ' The ProgID string alone picks the kind of blank document, and the other create
            ' handlers differ only in that string and their error text.
            AxOfficeViewer1.CreateNew("Word.Document")
        Catch ex As Exception
            MessageBox.Show("Failed to create the Word document." + ex.Message, "Office Viewer Component", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCreateExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateExcel.Click
        Try
            AxOfficeViewer1.CreateNew("Excel.Sheet")
        Catch ex As Exception
            MessageBox.Show("Failed to create the Excel worksheet." + ex.Message, "Office Viewer Component", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCreatePpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreatePpt.Click
        Try
            AxOfficeViewer1.CreateNew("PowerPoint.Show")
        Catch ex As Exception
            MessageBox.Show("Failed to create the PowerPoint presentation." + ex.Message, "Office Viewer Component", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnOpenLocal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenLocal.Click
        ' This has no IsOpened guard and no Try block, so any exception raised by the dialog call
        ' is not caught here.
        AxOfficeViewer1.OpenOfficeFileDialog()
    End Sub

    Private Sub btnOpenServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenServer.Click
        Try
            ' The address is fixed, so this button always opens the same remote file, and a
            ' failure only produces a message.
            AxOfficeViewer1.Open("http://www.demo-server.example/demo/samples/sample.doc")
        Catch ex As Exception
            MessageBox.Show("Failed to open the office document from a remote server." + ex.Message, "Office Viewer Component", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnShowToolbars_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowToolbars.Click
        ' Toolbars are toggled only while a document is open, unlike the title bar handler below.
        If AxOfficeViewer1.IsOpened = True Then
            If AxOfficeViewer1.Toolbars = True Then
                AxOfficeViewer1.Toolbars = False
            Else
                AxOfficeViewer1.Toolbars = True
            End If
        End If

    End Sub

    Private Sub btnShowTitlebar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowTitlebar.Click
        ' The title bar is flipped with no IsOpened check, so it runs even when no document is
        ' loaded.
        If AxOfficeViewer1.Titlebar = True Then
            AxOfficeViewer1.Titlebar = False
        Else
            AxOfficeViewer1.Titlebar = True
        End If
    End Sub

    Private Sub btnIsDirty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIsDirty.Click
        ' With no document open, neither message appears and the click gives no feedback.
        If AxOfficeViewer1.IsOpened = True Then
            If AxOfficeViewer1.IsDirty = True Then
                MsgBox("The document has been modified.")
            Else
                MsgBox("The document hasn't been modified.")
            End If
        End If
    End Sub

    Private Sub btnPrintOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintOut.Click
        ' Printing, previewing, exiting preview, saving, closing and protecting all share this
        ' guard and are skipped when nothing is open.
        If AxOfficeViewer1.IsOpened = True Then
            AxOfficeViewer1.PrintOut()
        End If
    End Sub

    Private Sub btnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreview.Click
        If AxOfficeViewer1.IsOpened = True Then
            AxOfficeViewer1.PrintPreview()
        End If
    End Sub

    Private Sub btnExitPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExitPreview.Click
        If AxOfficeViewer1.IsOpened = True Then
            AxOfficeViewer1.PrintPreviewExit()
        End If
    End Sub

    Private Sub btnSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAs.Click
        If AxOfficeViewer1.IsOpened = True Then
            AxOfficeViewer1.SaveOfficeFileDialog()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If AxOfficeViewer1.IsOpened = True Then
            AxOfficeViewer1.Close()
        End If
    End Sub

    Private Sub btnProtect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtect.Click
        If AxOfficeViewer1.IsOpened = True Then
            AxOfficeViewer1.OfficeProtectDocument()
        End If
    End Sub

    Private Sub btnUnprotect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnprotect.Click
        If AxOfficeViewer1.IsOpened = True Then
            AxOfficeViewer1.OfficeUnProtectDocument()
        End If
    End Sub

    Private Sub btnPlaySlide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlaySlide.Click
        If AxOfficeViewer1.IsOpened = True Then
            ' All four flags are passed as False, and only IsOpened is checked, not the kind of
            ' document.
            AxOfficeViewer1.SlideShowPlay(False, False, False, False)
        End If
    End Sub

    Private Sub SavetoServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SavetoServer.Click
        If AxOfficeViewer1.IsOpened = True Then
            Try
                ' The post is built in three steps: HttpInit, then adding the opened file, then
                ' sending it. An exception at any step skips the steps after it.
                AxOfficeViewer1.HttpInit()
                AxOfficeViewer1.HttpAddPostOpenedFile()
                AxOfficeViewer1.HttpPost("http://www.demo-server.example/demo/upload_weboffice.php")
            Catch ex As Exception
                MessageBox.Show("Failed to save the opened document to remote server." + ex.Message, "Office Viewer Component", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Exit Sub keeps the success message from showing after a failed upload.
                Exit Sub
            End Try

            ' The message is reached only when all three HTTP calls returned without raising. It
            ' appends the current DocumentName to the base address.
            MessageBox.Show("Upload successfully! You can download the file from http://www.demo-server.example/demo/" + AxOfficeViewer1.DocumentName)
        End If
    End Sub


End Class
