<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Shows a fresh Form1 for each test, as the program opens it, and closes it after.</summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly Form As New OfficeViewer.Form1

    Public Sub New()
        Form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub
End Class

''' <summary>Drives Form1 as a user would: clicks its buttons and answers the dialogs that a click opens.</summary>
Friend Module Ui
    Function Viewer(form As Form) As AxOfficeViewer.AxOfficeViewer
        Return CType(form.Controls("AxOfficeViewer1"), AxOfficeViewer.AxOfficeViewer)
    End Function

    Function Part(Of T As Control)(form As Form) As T
        Return Viewer(form).Controls.OfType(Of T)().Single()
    End Function

    ''' <summary>
    ''' Clicks the named button and returns the text of the message box it shows, if any. A file
    ''' dialog it opens is given fileName and confirmed, or cancelled where fileName is Nothing.
    ''' </summary>
    Function Click(form As Form, button As String, Optional fileName As String = Nothing) As String
        Dim message As String = Nothing
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    Dim dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(open) open IsNot form)
                    If dialog Is Nothing Then Return
                    Dim text = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    If text IsNot Nothing Then
                        message = CStr(text.GetValue(dialog))
                        dialog.Close()
                    ElseIf fileName Is Nothing Then
                        dialog.Close()
                    Else
                        FileNameBox(dialog).Text = fileName
                        CType(dialog.AcceptButton, Button).PerformClick()
                    End If
                End Sub
            timer.Start()
            CType(form.Controls(button), Button).PerformClick()
        End Using
        Return message
    End Function

    Private Function FileNameBox(parent As Control) As ComboBox
        For Each child As Control In parent.Controls
            If child.GetType() Is GetType(ComboBox) AndAlso CType(child, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then Return CType(child, ComboBox)
            Dim found = FileNameBox(child)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function
End Module
