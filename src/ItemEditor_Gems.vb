''' <summary>
''' Lets the user view, edit and delete gem records, each a semicolon-separated string held in two
''' shared tables, one keyed by name and one by ID. Picking a name fills the fields from its record.
''' Saving rebuilds the record from the fields and stores it under both keys. Saving and deleting
''' then rewrite Data/gem.data from the name table. Colours are stored as digit codes and shown as
''' names through two mirrored lookup functions.
''' </summary>
Public Class ItemEditor_Gems

    Private Sub ItemEditor_Gems_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Fill the list once the form is visible, so it reflects the tables as they are at that
        ' moment.
        processComboBox()
    End Sub

    Private Sub GemComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GemComboBox.SelectedIndexChanged

        ' Record layout as read here: 0 is the ID, 1 the name, 2 the colour code, and 3 to 8 the
        ' six stats.
        Dim data() As String = Split(GemHash_Name(GemComboBox.Text), ";")
        IDTextBox.Text = data(0)
        ColorCombo.Text = getGemColor(data(2))
        SpDmgTextBox.Text = data(3)
        CritTextBox.Text = data(4)
        HitTextBox.Text = data(5)
        HasteTextBox.Text = data(6)
        IntTextBox.Text = data(7)
        StamTextBox.Text = data(8)
    End Sub

    Private Sub GemEditSaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GemEditSaveButton.Click
        Try
            Dim origData() As String = Split(GemHash_Name(GemComboBox.Text), ";")
            ' Turn the shown colour name back into its stored digit, e.g. "Purple" becomes "3".
            Dim GemColor As String = getGemId(ColorCombo.Text)
            ' Field order must match the layout read in the selection handler. Fields 9 and 10
            ' have no boxes on the form, so they are copied unchanged from the stored record.
            Dim line As String = IDTextBox.Text & ";" & _
                GemComboBox.Text & ";" & _
                GemColor & ";" & _
                SpDmgTextBox.Text & ";" & _
                CritTextBox.Text & ";" & _
                HitTextBox.Text & ";" & _
                HasteTextBox.Text & ";" & _
                IntTextBox.Text & ";" & _
                StamTextBox.Text & ";" & _
                origData(9) & ";" & _
                origData(10)
            GemHash_Name(GemComboBox.Text) = line
            ' Both tables get the same line, so lookups by name and by ID return the same record.
            GemHash_Id(IDTextBox.Text) = line


            ' False truncates the file, which is rebuilt with one line per entry of the name
            ' table.
            Dim fileWriter As New IO.StreamWriter("Data/gem.data", False)
            For Each activeItem In GemHash_Name
                fileWriter.WriteLine(activeItem.value)
            Next
            fileWriter.Close()
            MessageBox.Show("Gem saved")
        Catch ex As Exception
            MessageBox.Show("Error while saving:" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub GemEditDeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GemEditDeleteButton.Click
        Try
            ' Both keys come from the current fields, so the selected name and the shown ID pick
            ' the entries to drop.
            GemHash_Name.Remove(GemComboBox.Text)
            GemHash_Id.Remove(IDTextBox.Text)


            Dim fileWriter As New IO.StreamWriter("Data/gem.data", False)
            For Each activeItem In GemHash_Name
                fileWriter.WriteLine(activeItem.value)
            Next
            fileWriter.Close()
            MessageBox.Show("Gem deleted")
        Catch ex As Exception
            MessageBox.Show("Error while deleting:" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub GemEditCloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GemEditCloseButton.Click
        Me.Close()
    End Sub


    Private Function getGemColor(ByVal id As String) As String
        Dim color As String = id
        ' Codes outside 0 to 6 pass through unchanged, e.g. "7" is shown as "7".
        Select Case id
            Case "0" : color = "Red"
            Case "1" : color = "Blue"
            Case "2" : color = "Yellow"
            Case "3" : color = "Purple"
            Case "4" : color = "Green"
            Case "5" : color = "Orange"
            Case "6" : color = "Meta"
        End Select
        Return color
    End Function

    Private Function getGemId(ByVal color As String) As String
        Dim id As String = color
        Select Case color
            Case "Red" : id = "0"
            Case "Blue" : id = "1"
            Case "Yellow" : id = "2"
            Case "Purple" : id = "3"
            Case "Green" : id = "4"
            Case "Orange" : id = "5"
            Case "Meta" : id = "6"
        End Select
        Return id
    End Function

    Private Sub processComboBox()
        GemComboBox.Items.Clear()
        Dim activeItem As DictionaryEntry
        For Each activeItem In GemHash_Name
            GemComboBox.Items.Add(activeItem.Key)
        Next
        ' Sorting shows the names alphabetically, whatever order the table enumerates them in.
        GemComboBox.Sorted = True
        GemComboBox.Text = ""
    End Sub
End Class
