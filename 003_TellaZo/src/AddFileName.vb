Imports System.IO
Imports PrivoTix

''' <summary>
''' Shown by addResourceToProject when the resource's name is taken: the file is added under
''' another name typed here, with the source extension kept.
''' </summary>
Public Class AddFileName

    Public sourcePath As String 'file being added
    Public extension As String 'its extension, kept for the new name
    Public rootDir As String 'target folder as tree path
    Public fileDir As String 'target folder on disk
    Public selectedNode As TreeNode 'tree node of the target folder

    Private Sub AddFileName_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = My.Resources.AppResources.addfilename_lbl1
        BtnCancel.Text = My.Resources.AppResources.btn_cancel

        TextBox1.Text = Path.GetFileNameWithoutExtension(sourcePath)
        LblExt.Text = extension
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Dim baseName As String = Trim(TextBox1.Text)
        Dim newName As String = baseName & extension
        Dim destPath As String = Path.Combine(fileDir, newName)

        Try
            ' The typed part alone must be a name, so an empty box does not pass as ".ext".
            If Not (Manager.Project.Validator.IsValidFileName(baseName, False) AndAlso Manager.Project.Validator.IsValidFileName(newName, True)) Then
                Throw New Exception(My.Resources.AppResources.notice_enter_valid_name)
            End If
            If File.Exists(destPath) OrElse Manager.Project.Services.IsFileInTheSolution(rootDir & "\" & newName) Then
                Throw New Exception(My.Resources.AppResources.notice_resource_exists)
            End If

            ' As in addResourceToProject, the copy comes first, so a failed copy leaves the tree
            ' and the solution untouched. The node key is the one PopulateTreeView gives.
            File.Copy(sourcePath, destPath)
            selectedNode.Nodes.Add(rootDir & "\" & newName & "\", newName)
            Manager.Project.Services.AddNewFileToSolution(rootDir, newName)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Resources.AppResources.app_name)
        End Try
    End Sub
End Class
