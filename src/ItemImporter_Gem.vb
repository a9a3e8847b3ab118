''' <summary>
''' Imports gems from semicolon-separated numeric IDs. Each new ID is fetched with
''' parseGemFromWowhead and stored in both GemHash_Id and GemHash_Name, and its name is added to
''' Form1's colour combos according to field 2.
''' </summary>
Public Class ItemImporter_Gem

    Private Sub GemImportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GemImportButton.Click
        If GemTextBox.Text <> "" Then
            Dim gemArr As String() = Split(GemTextBox.Text, ";")
            Dim gemId As String = ""
            For Each gemId In gemArr
                ' Only numbers are IDs; any other entry is passed over.
                If IsNumeric(gemId) Then
                    If Not GemHash_Id.Contains(gemId) Then
                        ' Field 1 of the returned record is the name, and field 2 is the code
                        ' tested below.
                        Dim gemDat As String = parseGemFromWowhead(CInt(gemId))
                        Dim dataArr As String() = Split(gemDat, ";")
                        GemHash_Id.Add(gemId, gemDat)
                        GemHash_Name.Add(dataArr(1), gemDat)
                        ' The codes map as follows: 0 red, 1 blue, 2 yellow, 3 red and blue, 4
                        ' blue and yellow, 5 red and yellow.
                        If (dataArr(2) = "0" Or dataArr(2) = "3" Or dataArr(2) = "5") Then
                            Form1.DefRedGem.Items.Add(dataArr(1))
                        End If
                        If (dataArr(2) = "1" Or dataArr(2) = "3" Or dataArr(2) = "4") Then
                            Form1.DefBlueGem.Items.Add(dataArr(1))
                        End If
                        If (dataArr(2) = "2" Or dataArr(2) = "4" Or dataArr(2) = "5") Then
                            Form1.DefYellowGem.Items.Add(dataArr(1))
                        End If
                    End If
                End If
            Next
            GemTextBox.Text = ""
            Windows.Forms.MessageBox.Show("Process complete.")
            Me.Close()
        Else
            Windows.Forms.MessageBox.Show("Selection box empty.")
        End If
    End Sub
End Class
