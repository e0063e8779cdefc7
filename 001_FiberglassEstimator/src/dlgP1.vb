Public Class dlgP1

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        ' The two list boxes are index-aligned: entry i of lstbxP1_Comment is the comment for
        ' photo i, and "^" marks a photo with no comment, which is stored as Nothing.
        For wsSubPhoto = 0 To lstbxP1_FilePath.Items.Count - 1
            wsPhotoFilePath(wsSubPhoto) = lstbxP1_FilePath.Items(wsSubPhoto)
            If lstbxP1_Comment.Items(wsSubPhoto) = "^" Then
                wsPhotoComment(wsSubPhoto) = Nothing
            Else
                wsPhotoComment(wsSubPhoto) = lstbxP1_Comment.Items(wsSubPhoto)
            End If
        Next
        ' After the loop wsSubPhoto equals the item count, so this leaves the last filled index:
        ' with 3 photos it becomes 2, and with none it becomes -1, so the next Load adds no rows.
        wsSubPhoto = wsSubPhoto - 1
        Me.Close()
        FileChanged = True
    End Sub
    ''' <summary>
    ''' Nothing is copied back, so the stored paths and comments keep their values from before the
    ''' dialog opened.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnP1_Add_Click(sender As System.Object, e As System.EventArgs) Handles btnP1_Add.Click
        Dim ofd As New OpenFileDialog

        ' A count above 24 means 25 photos are already listed, so this caps the estimate at 25.
        If lstbxP1_FilePath.Items.Count > 24 Then
            MessageBox.Show("Maximum of 25 photos per estimate", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        With ofd
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyPictures
            .Filter = "Picture file (*.jpg)|*.jpg"

            If ofd.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                lstbxP1_FilePath.Items.Add(ofd.FileName)
                ' A "^" placeholder is added alongside each path to keep the two lists the same
                ' length.
                lstbxP1_Comment.Items.Add("^")
                FileChanged = True
            End If
        End With
    End Sub

    Private Sub btnP1_Delete_Click(sender As System.Object, e As System.EventArgs) Handles btnP1_Delete.Click
        If lstbxP1_FilePath.SelectedItems.Count = 0 Then Exit Sub
        ' The comment is removed first because removing the selected path clears the selection,
        ' and SelectedIndex would no longer point at this photo.
        lstbxP1_Comment.Items.RemoveAt(lstbxP1_FilePath.SelectedIndex)
        lstbxP1_FilePath.Items.RemoveAt(lstbxP1_FilePath.SelectedIndex)
        FileChanged = True
    End Sub

    Private Sub dlgP1_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim count As Integer

        ' The comment editor shares its place with the photo list, so it starts hidden.
        txtP1_Comment.Visible = False
        btnP1_OK_Comment.Visible = False

        lstbxP1_FilePath.Items.Clear()
        lstbxP1_Comment.Items.Clear()

        lstbxP1_FilePath.BeginUpdate()
        ' This rebuilds both lists from indexes 0 through wsSubPhoto, turning Nothing comments
        ' back into the "^" placeholder.
        For count = 0 To wsSubPhoto
            lstbxP1_FilePath.Items.Add(wsPhotoFilePath(count))
            If wsPhotoComment(count) Is Nothing Then
                lstbxP1_Comment.Items.Add("^")
            Else
                lstbxP1_Comment.Items.Add(wsPhotoComment(count))
            End If
        Next
        lstbxP1_FilePath.EndUpdate()


    End Sub

    Private Sub btnP1_Comments_Click(sender As System.Object, e As System.EventArgs) Handles btnP1_Comments.Click
        If lstbxP1_FilePath.SelectedItems.Count = 0 Then Exit Sub
        ' This swaps the photo list and main buttons for the editor, and the selection stays in
        ' place to say which comment is saved.
        txtP1_Comment.Visible = True
        If lstbxP1_Comment.Items(lstbxP1_FilePath.SelectedIndex) = "^" Then
            txtP1_Comment.Text = ""
        Else
            txtP1_Comment.Text = lstbxP1_Comment.Items(lstbxP1_FilePath.SelectedIndex)
        End If
        btnP1_Add.Visible = False
        btnP1_Delete.Visible = False
        btnP1_Comments.Visible = False
        Me.OK_Button.Visible = False
        Me.Cancel_Button.Visible = False
        lstbxP1_FilePath.Visible = False
        btnP1_OK_Comment.Visible = True
        txtP1_Comment.SelectionLength = 0
    End Sub

    Private Sub btnP1_OK_Comment_Click(sender As System.Object, e As System.EventArgs) Handles btnP1_OK_Comment.Click
        txtP1_Comment.Visible = False
        btnP1_Add.Visible = True
        btnP1_Delete.Visible = True
        btnP1_Comments.Visible = True
        Me.OK_Button.Visible = True
        Me.Cancel_Button.Visible = True
        btnP1_OK_Comment.Visible = False
        ' An empty comment is stored as "^" so the lists stay aligned.
        If txtP1_Comment.Text = "" Then
            lstbxP1_Comment.Items(lstbxP1_FilePath.SelectedIndex) = "^"
        Else
            lstbxP1_Comment.Items(lstbxP1_FilePath.SelectedIndex) = txtP1_Comment.Text
        End If
        lstbxP1_FilePath.Visible = True
    End Sub

    Private Sub txtP1_Comment_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtP1_Comment.KeyPress
        ' Enter is suppressed so a comment stays on one line.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    Private Sub txtP1_Comment_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtP1_Comment.TextChanged
        ' Pasted line breaks become spaces; setting Text raises this event again, but that pass
        ' finds nothing to replace.
        txtP1_Comment.Text = txtP1_Comment.Text.Replace(Environment.NewLine, " ").Replace("|", "")
    End Sub

End Class
