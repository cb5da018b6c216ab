Public Class frmTypesAdd

    ' Public variable for tracking inventory name changes

    Public SettingsSaved As Boolean = False

    ' Private variable for tracking if form was reloaded

    Private isLoading As Boolean

    ' Startup
    Private Sub frmTypesAdd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.isLoading = True

    End Sub

    ' Clear boxes the first time the form is activated
    Private Sub frmTypesAdd_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated fires every time the form regains focus, so the fields are cleared only on the
        ' first activation after Load.
        If isLoading = True Then
            txtName.Text = ""
            txtDescription.Text = ""
            txtName.Focus()
            isLoading = False
        End If
    End Sub

    ' Fix for form setting reenable
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Only an empty name is rejected; a name of spaces passes.
        If txtName.Text <> "" Then
            If Not sSaveInventoryType() Then Exit Sub
            frmTypesSet.Enabled = True
            Me.Close()
            Me.SettingsSaved = True
        Else
            MsgBox("Name can not be left blank.", MsgBoxStyle.OkOnly, "Please enter a name")
        End If

    End Sub

    ' Fix for form setting reenable
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        If txtName.Text <> "" And Me.SettingsSaved = False Then
            Dim customerPrompt As DialogResult = MsgBox("Inentory type has not been saved." & Environment.NewLine & Environment.NewLine & "Save now?", MsgBoxStyle.YesNoCancel, "Type not saved")
            ' Choosing Cancel in the prompt matches neither branch, so the form stays open with
            ' its input.
            If customerPrompt = DialogResult.Yes Then
                If Not sSaveInventoryType() Then Exit Sub
                frmTypesSet.Enabled = True
                Me.Close()
            ElseIf customerPrompt = DialogResult.No Then
                frmTypesSet.Enabled = True
                Me.Close()
            End If
        Else
            frmTypesSet.Enabled = True
            Me.Close()
        End If
    End Sub

    ' Allow to reenable form setting after closing with title X button
    Private Sub Me_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' FormClosing runs on every close, including the Close calls above and the title bar X, so
        ' the parent form is always re-enabled.
        frmTypesSet.Enabled = True
    End Sub

    ' Save data and update data set (needed for linking to inventory form)
    ' False when the insert failed and its error was shown
    Private Function sSaveInventoryType() As Boolean
        Try
            frmTypesSet.InventoryTypesTableAdapter.Insert(txtName.Text, txtDescription.Text)
            sSaveInventoryType = True

            ' Reload the parent form's table so the new type appears in its list.
            frmTypesSet.InventoryTypesTableAdapter.Fill(frmTypesSet.DataSet1.InventoryTypes)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ' Marks the entry as unsaved when the name changes
    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged
        SettingsSaved = False
    End Sub

    ' Tracks text in fields to change automatically
    Private Sub txtName_LostFocus(sender As Object, e As EventArgs) Handles txtName.LostFocus

        ' The match ignores case, and the description is filled only when it is empty, so typed
        ' text is kept.
        If txtName.Text.ToLower = "swallow" Then
            If txtDescription.Text = "" Then
                txtDescription.Text = "What do you mean? African, or European swallow?"
            End If
        End If

    End Sub

    Private Sub txtDescription_TextChanged(sender As Object, e As EventArgs) Handles txtDescription.TextChanged
        SettingsSaved = False
    End Sub


    Private Sub btnSaveAddAnother_Click(sender As Object, e As EventArgs) Handles btnSaveAddAnother.Click
        If txtName.Text <> "" Then
            If Not sSaveInventoryType() Then Exit Sub
            txtName.Text = ""
            txtDescription.Text = ""
            txtName.Focus()
            ' Set the flag after clearing, because clearing fires the TextChanged handlers, which
            ' reset it to False.
            Me.SettingsSaved = True
        Else
            MsgBox("Name can not be left blank.", MsgBoxStyle.OkOnly, "Please enter a name")
        End If

    End Sub

    Private Sub btnSaveAddSimilar_Click(sender As Object, e As EventArgs) Handles btnSaveAddSimilar.Click
        If txtName.Text <> "" Then
            If Not sSaveInventoryType() Then Exit Sub
            txtName.Text = txtName.Text
            txtDescription.Text = txtDescription.Text
            txtName.Focus()
            ' Set after the assignments above so that any TextChanged reset is overwritten.
            Me.SettingsSaved = True
        Else
            MsgBox("Name can not be left blank.", MsgBoxStyle.OkOnly, "Please enter a name")
        End If

    End Sub

End Class
