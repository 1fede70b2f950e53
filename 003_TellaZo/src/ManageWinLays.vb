' Lets the user view, rename and delete saved window layouts kept by the Settings module. On load
' the form sets its captions from resources, then fills the list from
' Settings.GetAllSavedWindowLays and selects the first entry. That selection runs the
' SelectedIndexChanged handler, which enables the buttons and copies the name into the text box
' for editing. Rename and delete write to Settings first and then change the matching list row in
' place, so the list mirrors the stored layouts without a reload.
Imports SettingsManager

Public Class ManageWinLays

    Private Sub ManageWinLays_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TranslateForm()

        GetSavedLays()
    End Sub

    Private Sub TranslateForm()
        Me.Text = My.Resources.AppResources.menu1_manage_lays    'Bestehende Layouts verwalten

        LblSavedLays.Text = My.Resources.AppResources.text_saved_lays    'Gespeicherte Layouts:
        BtnRename.Text = My.Resources.AppResources.btn_rename    'Umbenennen
        BtnDelete.Text = My.Resources.AppResources.btn_delete    'Löschen
        BtnClose.Text = My.Resources.AppResources.btn_close    'Schliessen
    End Sub

    Private Sub GetSavedLays()
        Dim layList As List(Of String) = Settings.GetAllSavedWindowLays()
        ListBox1.Items.Clear()
        For Each lay In layList
            ListBox1.Items.Add(lay)
        Next
        ' With no layouts, no selection change ever fires, so the buttons must be disabled here
        ' directly.
        If ListBox1.Items.Count > 0 Then
            ListBox1.SelectedIndex = 0
        Else
            BtnRename.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub

    Private Sub BtnRename_Click(sender As Object, e As EventArgs) Handles BtnRename.Click
        If ListBox1.SelectedItem IsNot Nothing Then
            Dim oldname As String = ListBox1.SelectedItem.ToString
            Dim newname As String = Trim(TextBox1.Text)

            ' Nothing happens when the trimmed name is blank or unchanged; for example, " Work "
            ' with "Work" selected trims to "Work" and is skipped.
            If newname <> String.Empty AndAlso oldname <> newname Then
                If Settings.CheckIfLayNameExists(newname) Then
                    MsgBox(My.Resources.AppResources.notice_layout_already_exists.Replace("%layname%", newname), MsgBoxStyle.Critical, My.Resources.AppResources.app_name)    'Layout: %layname% existiert bereits. Bitte wählen Sie einen anderen Namen.
                Else
                    Settings.RenameSavedLayInSettings(oldname, newname)
                    ' Overwrites the visible row with the new name instead of reloading the whole
                    ' list from Settings.
                    ListBox1.Items(ListBox1.SelectedIndex) = newname
                End If
            End If
        End If
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        If ListBox1.SelectedItem IsNot Nothing Then
            Dim layname As String = ListBox1.SelectedItem.ToString
            ' The index is captured before the settings call so that the same row is removed
            ' afterwards.
            Dim selIndex As Integer = ListBox1.SelectedIndex

            Settings.DeleteSavedLayFromSettings(layname)
            ListBox1.Items.RemoveAt(selIndex)
        End If
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub ListBox1_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDown
        Dim sel As Point = New Point(e.X, e.Y)
        ' IndexFromPoint returns -1 when the click falls below the last item, so clicking empty
        ' space clears the selection.
        If ListBox1.IndexFromPoint(sel) <= -1 Then
            ListBox1.SelectedItems.Clear()
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right click selects the item under the pointer; on empty space this sets
            ' SelectedIndex to -1.
            ListBox1.SelectedIndex = ListBox1.IndexFromPoint(e.X, e.Y)
        End If
    End Sub

    Private Sub ListBox1_DrawItem(sender As Object, e As Windows.Forms.DrawItemEventArgs) Handles ListBox1.DrawItem
        e.DrawBackground()
        ' Tests the Selected flag bit, because State can combine several flags such as Focus and
        ' Selected.
        Dim isSelected As Boolean = (e.State And DrawItemState.Selected) = DrawItemState.Selected
        Dim index As Integer = e.Index
        ' e.Index can be -1, for example in an empty list, so then only the background and the
        ' focus rectangle are drawn.
        If index >= 0 AndAlso index < ListBox1.Items.Count Then
            Dim g As Graphics = e.Graphics

            ' Hintergrund
            Dim backBrush As Brush
            If isSelected Then
                backBrush = New SolidBrush(Color.FromArgb(255, 51, 153, 255))
            Else
                backBrush = New SolidBrush(Color.White)
            End If

            g.FillRectangle(backBrush, e.Bounds)
            Dim text As String = ListBox1.Items(index).ToString()

            ' Text
            Dim foreBrush As Brush
            If isSelected Then
                foreBrush = New SolidBrush(Color.White)
            Else
                foreBrush = New SolidBrush(Color.FromArgb(255, 50, 50, 50))
            End If

            g.DrawString(text, e.Font, foreBrush, ListBox1.GetItemRectangle(index).Location)

            ' Brushes are created on every paint, so they are disposed here to free their GDI
            ' handles.
            backBrush.Dispose()
            foreBrush.Dispose()
        End If

        e.DrawFocusRectangle()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedItem Is Nothing Then
            BtnRename.Enabled = False
            BtnDelete.Enabled = False
        Else
            BtnRename.Enabled = True
            BtnDelete.Enabled = True
            ' Filling the text box also raises TextChanged, which re-checks whether Rename may
            ' stay enabled.
            TextBox1.Text = ListBox1.SelectedItem.ToString
        End If

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Blank text disables only Rename; Delete still depends only on the selection.
        If Trim(TextBox1.Text) = String.Empty Then
            BtnRename.Enabled = False
        Else
            If ListBox1.SelectedItem IsNot Nothing Then
                BtnRename.Enabled = True
            End If
        End If
    End Sub
End Class
