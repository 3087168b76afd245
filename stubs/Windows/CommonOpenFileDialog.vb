' Stands in for Microsoft.WindowsAPICodePack.Dialogs.CommonOpenFileDialog (the Windows Vista
' common file dialog): a file picker on Windows Forms' OpenFileDialog, or a folder picker on its
' FolderBrowserDialog when IsFolderPicker is set.
Namespace Microsoft.WindowsAPICodePack.Dialogs
    Public Enum CommonFileDialogResult
        None = 0
        Ok = 1
        Cancel = 2
    End Enum

    Public Class CommonOpenFileDialog
        Public Property Title As String
        Public Property Multiselect As Boolean
        Public Property IsFolderPicker As Boolean
        Public Property InitialDirectory As String
        Public ReadOnly Property FileNames As New List(Of String)

        Public Function ShowDialog() As CommonFileDialogResult
            FileNames.Clear()
            If IsFolderPicker Then
                Using d As New FolderBrowserDialog With {.Description = Title, .SelectedPath = InitialDirectory}
                    If d.ShowDialog() <> DialogResult.OK Then Return CommonFileDialogResult.Cancel
                    FileNames.Add(d.SelectedPath)
                End Using
            Else
                Using d As New OpenFileDialog With {.Title = Title, .Multiselect = Multiselect, .InitialDirectory = InitialDirectory}
                    If d.ShowDialog() <> DialogResult.OK Then Return CommonFileDialogResult.Cancel
                    FileNames.AddRange(d.FileNames)
                End Using
            End If
            Return CommonFileDialogResult.Ok
        End Function
    End Class
End Namespace
