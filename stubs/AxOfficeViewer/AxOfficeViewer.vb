' Stand-in for the Office viewer ActiveX control that Form1 hosts: there is no COM and no Office here,
' so a document is held as text in an editable text box; printing and the slide show only say so.
Public Class AxOfficeViewer
    Inherits UserControl
    Implements System.ComponentModel.ISupportInitialize

    Private ReadOnly Title As New Label With {.Dock = DockStyle.Top, .BackColor = Drawing.SystemColors.ActiveCaption, .ForeColor = Drawing.SystemColors.ActiveCaptionText}
    Private ReadOnly Tools As New ToolStrip With {.Dock = DockStyle.Top}
    Private ReadOnly Content As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ScrollBars = ScrollBars.Both}
    Private Status As String = ""
    Private Dirty, Protect, Preview, ShowTools, ShowTitle As Boolean
    Private UploadFile As String

    Public Property OcxState As AxHost.State
    Public ReadOnly Property DocumentName As String = ""
    Public ReadOnly Property IsOpened As Boolean

    Public Sub New()
        ShowTools = True
        ShowTitle = True
        Controls.Add(Content)
        Controls.Add(Tools)
        Controls.Add(Title)
        AddHandler Content.TextChanged, Sub() Dirty = True
        UpdateView()
    End Sub

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub

    Public ReadOnly Property IsDirty As Boolean
        Get
            Return Dirty
        End Get
    End Property

    Public Property Toolbars As Boolean
        Get
            Return ShowTools
        End Get
        Set(value As Boolean)
            ShowTools = value
            UpdateView()
        End Set
    End Property

    Public Property Titlebar As Boolean
        Get
            Return ShowTitle
        End Get
        Set(value As Boolean)
            ShowTitle = value
            UpdateView()
        End Set
    End Property

    ''' <summary>Starts an empty document of the type that the ProgID names; an unknown one throws.</summary>
    Public Sub CreateNew(progId As String)
        Select Case progId
            Case "Word.Document" : Hold("Untitled.doc", "")
            Case "Excel.Sheet" : Hold("Untitled.xls", "")
            Case "PowerPoint.Show" : Hold("Untitled.ppt", "")
            Case Else : Throw New NotSupportedException(" No application is registered for " & progId & ".")
        End Select
    End Sub

    Public Sub OpenOfficeFileDialog()
        Using dialog As New OpenFileDialog
            If dialog.ShowDialog() = DialogResult.OK Then Hold(Path.GetFileName(dialog.FileName), File.ReadAllText(dialog.FileName))
        End Using
    End Sub

    ''' <summary>Writes the content to the file the user picks, which then names the document.</summary>
    Public Sub SaveOfficeFileDialog()
        Using dialog As New SaveFileDialog With {.FileName = DocumentName}
            If dialog.ShowDialog() = DialogResult.OK Then
                File.WriteAllText(dialog.FileName, Content.Text)
                _DocumentName = Path.GetFileName(dialog.FileName)
                Dirty = False
                UpdateView()
            End If
        End Using
    End Sub

    Public Sub Open(url As String)
        Using client As New WebClient
            Hold(Path.GetFileName(New Uri(url).LocalPath), System.Text.Encoding.UTF8.GetString(client.DownloadData(url)))
        End Using
    End Sub

    Public Sub Close()
        Hold("", "")
        _IsOpened = False
        UpdateView()
    End Sub

    Public Sub OfficeProtectDocument()
        Protect = True
        UpdateView()
    End Sub

    Public Sub OfficeUnProtectDocument()
        Protect = False
        UpdateView()
    End Sub

    Public Sub PrintOut()
        Report("printed")
    End Sub

    Public Sub PrintPreview()
        Preview = True
        Report("print preview")
    End Sub

    Public Sub PrintPreviewExit()
        Preview = False
        Report("")
    End Sub

    ''' <summary>Form1 passes four flags that no caller here gives a meaning to.</summary>
    Public Sub SlideShowPlay(first As Boolean, second As Boolean, third As Boolean, fourth As Boolean)
        Report("slide show played")
    End Sub

    Public Sub HttpInit()
        UploadFile = Nothing
    End Sub

    ''' <summary>Keeps the open document's current content, under its name, as the file part to post.</summary>
    Public Sub HttpAddPostOpenedFile()
        UploadFile = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName, DocumentName)
        File.WriteAllText(UploadFile, Content.Text)
    End Sub

    ''' <summary>Sends the file part as a multipart/form-data POST; a refused or failed post throws.</summary>
    Public Sub HttpPost(url As String)
        Using client As New WebClient
            client.UploadFile(url, UploadFile)
        End Using
    End Sub

    Private Sub Hold(name As String, text As String)
        _DocumentName = name
        _IsOpened = True
        Content.Text = text
        Dirty = False
        Protect = False
        Preview = False
        Report("")
    End Sub

    Private Sub Report(what As String)
        Status = what
        UpdateView()
    End Sub

    Private Sub UpdateView()
        Dim application = ""
        Select Case Path.GetExtension(DocumentName).ToLowerInvariant()
            Case ".doc", ".docx" : application = "Word"
            Case ".xls", ".xlsx" : application = "Excel"
            Case ".ppt", ".pptx" : application = "PowerPoint"
        End Select
        Tools.Items.Clear()
        Tools.Items.Add(application)
        Title.Text = DocumentName & If(Status = "", "", " - " & Status)
        Tools.Visible = ShowTools AndAlso IsOpened
        Title.Visible = ShowTitle AndAlso IsOpened
        Content.Visible = IsOpened
        Content.ReadOnly = Protect OrElse Preview
    End Sub
End Class
