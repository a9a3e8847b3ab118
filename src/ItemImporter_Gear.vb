''' <summary>
''' Imports gear from a semicolon-separated list of IDs typed into ItemTextBox. Each new ID is
''' looked up with CheckItemDB. The first field of the result picks a slot collection such as
''' HeadArray, keyed by the second field, and the third field is added to the matching Form1 combo.
''' After the loop, Form1.sortGearDropDown runs, the box is cleared and the dialog closes.
''' </summary>
Public Class ItemImporter_Gear

    Private Sub GearImportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GearImportButton.Click
        ' An empty box only shows a message, and the dialog stays open for input.
        If Not ItemTextBox.Text = "" Then
            ' Empty pieces, such as the one after a trailing semicolon, are skipped below.
            Dim ids As String() = Split(ItemTextBox.Text, ";")
            Dim currentId As String = ""
            For Each currentId In ids
                If Not (currentId = "") Then
                    ' IDs already present in AllItemsArray_Id are not looked up again.
                    If Not AllItemsArray_Id.Contains(currentId) Then
                        ' The result is read as semicolon-separated fields: field 0 picks the
                        ' slot, field 1 is the collection key and field 2 is the combo text.
                        Dim itemData As String = CheckItemDB(currentId, "0")
                        Dim dataArr As String() = Split(itemData, ";")
                        ' A result with no semicolon has an upper bound of 0 and is ignored, so it
                        ' adds nothing.
                        If UBound(dataArr) > 0 Then
                            ' For example, "5;123;X" goes to ChestArray under key "123", and X is
                            ' added to ChestCombo.
                            If dataArr(0) = "1" Then
                                HeadArray.Add(dataArr(1), itemData)
                                Form1.HeadCombo.Items.Add(dataArr(2))
                            ElseIf dataArr(0) = "2" Then
                                NeckArray.Add(dataArr(1), itemData)
                                Form1.NeckCombo.Items.Add(dataArr(2))
                            ElseIf dataArr(0) = "3" Then
                                ShoulderArray.Add(dataArr(1), itemData)
                                Form1.ShouldersCombo.Items.Add(dataArr(2))
                            ElseIf dataArr(0) = "5" Then
                                ChestArray.Add(dataArr(1), itemData)
                                Form1.ChestCombo.Items.Add(dataArr(2))
                            ElseIf dataArr(0) = "6" Then
                                WaistArray.Add(dataArr(1), itemData)
                                Form1.WaistCombo.Items.Add(dataArr(2))
                            ElseIf dataArr(0) = "7" Then
                                LegsArray.Add(dataArr(1), itemData)
                                Form1.LegsCombo.Items.Add(dataArr(2))
                            ElseIf dataArr(0) = "8" Then
                                FeetArray.Add(dataArr(1), itemData)
                                Form1.FeetCombo.Items.Add(dataArr(2))
                            ElseIf dataArr(0) = "9" Then
                                WristArray.Add(dataArr(1), itemData)
                                Form1.WristCombo.Items.Add(dataArr(2))
                            ElseIf dataArr(0) = "10" Then
                                HandsArray.Add(dataArr(1), itemData)
                                Form1.HandsCombo.Items.Add(dataArr(2))
                            ElseIf dataArr(0) = "11" Then
                                ' Finger and trinket items use one collection each but appear in
                                ' both slot combos.
                                FingerArray.Add(dataArr(1), itemData)
                                Form1.Finger1Combo.Items.Add(dataArr(2))
                                Form1.Finger2Combo.Items.Add(dataArr(2))
                            ElseIf dataArr(0) = "12" Then
                                TrinketArray.Add(dataArr(1), itemData)
                                Form1.Trinket1Combo.Items.Add(dataArr(2))
                                Form1.Trinket2Combo.Items.Add(dataArr(2))
                            ElseIf dataArr(0) = "13" Or dataArr(0) = "17" Or dataArr(0) = "21" Then
                                MainHandArray.Add(dataArr(1), itemData)
                                Form1.MainHandCombo.Items.Add(dataArr(2))
                            ElseIf dataArr(0) = "14" Or dataArr(0) = "23" Then
                                OffHandArray.Add(dataArr(1), itemData)
                                Form1.OffHandCombo.Items.Add(dataArr(2))
                            ElseIf dataArr(0) = "16" Then
                                BackArray.Add(dataArr(1), itemData)
                                Form1.BackCombo.Items.Add(dataArr(2))
                            ElseIf dataArr(0) = "28" Then
                                RelicArray.Add(dataArr(1), itemData)
                                Form1.RelicCombo.Items.Add(dataArr(2))
                            End If
                        End If
                    End If
                End If
            Next
            ' Sorting runs once, after every item has been added.
            Form1.sortGearDropDown()
            ItemTextBox.Text = ""
            MessageBox.Show("Process complete.")
            Me.Close()
        Else
            MessageBox.Show("Selection box empty.")
        End If
    End Sub

End Class
