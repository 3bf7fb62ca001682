Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Show on the shared DefInstance brings back the existing 关于 window instead of opening a
    ''' second one.
    ''' </summary>
    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        Form5.DefInstance.Show()

    End Sub

    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        ' The shell opens the address in the default browser, which relies on UseShellExecute
        ' defaulting to true on .NET Framework.
        System.Diagnostics.Process.Start("http://school-homepage.example")
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        Form7.DefInstance.Show()
    End Sub

    ''' <summary>
    ''' Also handles MenuItem27. Clearing first stops a reload from appending the same rows again,
    ''' since the 学员 table has no primary key for Fill to merge on.
    ''' </summary>
    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click, MenuItem27.Click
        DataSet11.Clear()
        OleDbDataAdapter1.Fill(DataSet11, "学员")
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click, Button1.Click
        ' Commits the edit still open in the bound controls so that Update sees the typed values;
        ' the rows are then reloaded from the database.
        BindingContext(DataSet11, "学员").EndCurrentEdit()
        OleDbDataAdapter1.Update(DataSet11, "学员")
        MenuItem7_Click(sender, e)
    End Sub

    ''' <summary>
    ''' One handler serves eight menu items and picks the action by comparing sender.
    ''' CurrencyManager clamps Position to the row range, so stepping past either end stays on the
    ''' first or last row.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click, MenuItem10.Click, MenuItem11.Click, MenuItem12.Click, MenuItem13.Click, MenuItem14.Click, MenuItem15.Click, MenuItem17.Click
        With BindingContext(DataSet11, "学员")
            If sender Is MenuItem9 Then .AddNew()
            If sender Is MenuItem10 AndAlso .Count > 0 Then .RemoveAt(.Position)
            ' CancelCurrentEdit drops the open edit, then RejectChanges undoes every row added,
            ' changed or deleted since the last fill or save.
            If sender Is MenuItem11 Then .CancelCurrentEdit() : DataSet11.RejectChanges()
            If sender Is MenuItem12 Then Close()
            If sender Is MenuItem13 Then .Position = 0
            If sender Is MenuItem14 Then .Position -= 1
            If sender Is MenuItem15 Then .Position += 1
            If sender Is MenuItem17 Then .Position = .Count - 1
        End With
    End Sub

    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then DataSet11.WriteXml(SaveFileDialog1.FileName)
    End Sub

    Private Sub MenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem26.Click
        ' ReadXml adds the file's rows to those already loaded, and a later save inserts them.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then DataSet11.ReadXml(OpenFileDialog1.FileName)
    End Sub
End Class
