' Lets the user pick a gear record from a shared name-keyed table, edit its fields on the form and
' write the whole table back to Data/gear.data. Each record is one semicolon-separated line.
' Picking a name splits that line into the text and combo boxes, and saving rebuilds the line from
' those controls while carrying fields 4, 15 and 16 over unchanged. Save and delete update both
' the name-keyed and ID-keyed tables, but the file is rewritten from the name-keyed table alone.
' Changing the slot filter or deleting an item reloads the lists through processComboBox.
Imports System.IO

Public Class ItemEditor_Gear

    ''' <summary>
    ''' The lists are filled once the form is shown, so the slot filter's current text decides the
    ''' first listing.
    ''' </summary>
    Private Sub ItemEditor_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        processComboBox()
    End Sub

    Private Sub ItemComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemComboBox.SelectedIndexChanged
        ' Record layout: field 0 is the slot ID, 1 the item ID, 3 armor, 5 to 7 the sockets, 8 the
        ' socket bonus ID and 9 to 14 the stats. A name with no record, as when the list is
        ' reloaded, fills nothing.
        If Not AllItemsArray_Name.ContainsKey(ItemComboBox.Text) Then Exit Sub
        Dim data As String() = Split(AllItemsArray_Name.Item(ItemComboBox.Text), ";")
        SlotCombo.Text = getSlotName(data(0))
        IDTextBox.Text = data(1)
        ArmorTextBox.Text = data(3)
        IntTextBox.Text = data(9)
        StamTextBox.Text = data(10)
        SpDmgTextBox.Text = data(11)
        HitTextBox.Text = data(12)
        CritTextBox.Text = data(13)
        HasteTextBox.Text = data(14)

        ' A socket value of 0 or empty means no socket, so the combo is blanked. Otherwise the
        ' numeric ID becomes a colour name, e.g. 4 shows Yellow.
        If data(5) <> "0" And data(5) <> "" Then
            Gem1Combo.Text = getGemColor(data(5))
        Else
            Gem1Combo.Text = ""
        End If

        If data(6) <> "0" And data(6) <> "" Then
            Gem2Combo.Text = getGemColor(data(6))
        Else
            Gem2Combo.Text = ""
        End If

        If data(7) <> "0" And data(7) <> "" Then
            Gem3Combo.Text = getGemColor(data(7))
        Else
            Gem3Combo.Text = ""
        End If

        ' Field 8 follows the same rule: 0 or empty means no bonus, otherwise the bonus ID is
        ' turned into its display name.
        If data(8) <> "" And data(8) <> "0" Then
            BonusCombo.Text = getBonusName(data(8))
        Else
            BonusCombo.Text = ""
        End If
    End Sub

    Private Sub GearEditSaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GearEditSaveButton.Click
        Try
            ' The stored line is read again so the fields this form does not show (4, 15 and 16)
            ' are written back as they were.
            Dim origData As String() = Split(AllItemsArray_Name.Item(ItemComboBox.Text), ";")

            Dim slotID As String = getSlotID(SlotCombo.Text)
            ' getGemColorID returns unmatched text as is, so a blank gem combo is saved as an
            ' empty field rather than 0.
            Dim gem1 As String = getGemColorID(Gem1Combo.Text)
            Dim gem2 As String = getGemColorID(Gem2Combo.Text)
            Dim gem3 As String = getGemColorID(Gem3Combo.Text)
            Dim bonus As String = getBonusID(BonusCombo.Text)

            ' The fields are joined in the same order the selection handler reads them, with the
            ' item name as field 2, giving 17 fields (0 to 16).
            Dim line As String = slotID & ";" & _
                IDTextBox.Text & ";" & _
                ItemComboBox.Text & ";" & _
                ArmorTextBox.Text & ";" & _
                origData(4) & ";" & _
                gem1 & ";" & _
                gem2 & ";" & _
                gem3 & ";" & _
                bonus & ";" & _
                IntTextBox.Text & ";" & _
                StamTextBox.Text & ";" & _
                SpDmgTextBox.Text & ";" & _
                HitTextBox.Text & ";" & _
                CritTextBox.Text & ";" & _
                HasteTextBox.Text & ";" & _
                origData(15) & ";" & _
                origData(16)

            ' Both tables get the same line. The ID entry is keyed by whatever the ID box holds
            ' now.
            AllItemsArray_Name.Item(ItemComboBox.Text) = line
            AllItemsArray_Id.Item(IDTextBox.Text) = line

            ' False overwrites the file, and each record in the name table is written on its own
            ' line, so the file becomes a full snapshot of that table.
            Dim fileWriter As New StreamWriter("Data/gear.data", False)
            Dim activeItem
            For Each activeItem In AllItemsArray_Name
                fileWriter.WriteLine(activeItem.value)
            Next
            fileWriter.Close()
            MessageBox.Show("Item saved")

        Catch ex As Exception
            MessageBox.Show("Error while saving:" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub GearEditDeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GearEditDeleteButton.Click
        Try
            ' An empty name does nothing.
            If ItemComboBox.Text <> "" Then
                AllItemsArray_Name.Remove(ItemComboBox.Text)
                ' The ID entry is removed using the ID shown on the form, which the selection
                ' handler filled from the record.
                AllItemsArray_Id.Remove(IDTextBox.Text)
                Dim fileWriter As New StreamWriter("Data/gear.data", False)
                Dim activeItem
                For Each activeItem In AllItemsArray_Name
                    fileWriter.WriteLine(activeItem.value)
                Next
                fileWriter.Close()
                MessageBox.Show("Item deleted")
                ' Reloading rebuilds the item list without the removed name and clears the
                ' selection.
                processComboBox()
            End If
        Catch ex As Exception
            MessageBox.Show("Error while deleting:" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub GearEditCloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GearEditCloseButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Maps the socket IDs 1, 2, 4 and 8 to colour names. Any other value is returned as it was, so
    ''' it shows in the combo unchanged.
    ''' </summary>
    Private Function getGemColor(ByVal id As String) As String
        Dim gemColor = id
        Select Case id
            Case "1"
                gemColor = "Meta"
            Case "2"
                gemColor = "Red"
            Case "4"
                gemColor = "Yellow"
            Case "8"
                gemColor = "Blue"
        End Select

        Return gemColor
    End Function


    ''' <summary>
    ''' Reverse of getGemColor: the four colour names map back to 1, 2, 4 and 8, and other text,
    ''' including blank, passes through.
    ''' </summary>
    Private Function getGemColorID(ByVal color As String) As String
        Dim gemID = color
        Select Case color
            Case "Meta"
                gemID = "1"
            Case "Red"
                gemID = "2"
            Case "Yellow"
                gemID = "4"
            Case "Blue"
                gemID = "8"
        End Select

        Return gemID
    End Function

    ''' <summary>
    ''' Looks the bonus name up in the name-keyed bonus table and takes field 0 of its record as the
    ''' ID. A blank name gives a blank ID.
    ''' </summary>
    Private Function getBonusID(ByVal bonus) As Object
        Dim bonusID As String = ""
        If bonus <> "" Then
            Dim bonusData As String() = Split(SocketBonus_Name.Item(bonus), ";")
            bonusID = bonusData(0)
        End If
        Return bonusID
    End Function
    ''' <summary>
    ''' Goes the other way through the ID-keyed bonus table and takes field 2 as the display name.
    ''' Both 0 and blank give a blank name.
    ''' </summary>
    Private Function getBonusName(ByVal bonus) As Object
        Dim bonusName As String = ""
        If bonus <> "" And bonus <> "0" Then
            Dim bonusData As String() = Split(SocketBonus_Id.Item(bonus), ";")
            bonusName = bonusData(2)
        End If
        Return bonusName
    End Function

    Private Sub processComboBox()
        Dim activeItem As DictionaryEntry
        Dim activeBonus As DictionaryEntry

        Dim filter As String = ""
        ' A blank or All choice leaves the filter empty, which lists every item. Otherwise only
        ' items whose field 0 equals the chosen slot's ID are added.
        If SlotSelectComboBox.Text <> "" And SlotSelectComboBox.Text <> "All" Then
            filter = getSlotID(SlotSelectComboBox.Text)
        End If

        ItemComboBox.Items.Clear()
        For Each activeItem In AllItemsArray_Name
            If filter <> "" Then
                Dim data As String() = Split(activeItem.Value, ";")
                If data(0) = filter Then
                    ItemComboBox.Items.Add(activeItem.Key)
                End If
            Else
                ItemComboBox.Items.Add(activeItem.Key)
            End If
        Next
        ItemComboBox.Sorted = True
        ' Clearing the text leaves no item selected, so the edit fields keep their last values
        ' until a new pick.
        ItemComboBox.Text = ""

        ' The bonus list is rebuilt from every bonus name each time, regardless of the slot
        ' filter.
        BonusCombo.Items.Clear()
        For Each activeBonus In SocketBonus_Name
            BonusCombo.Items.Add(activeBonus.Key)
        Next
        BonusCombo.Sorted = True
        BonusCombo.Text = ""
    End Sub

    Private Sub SlotSelectComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlotSelectComboBox.SelectedIndexChanged
        processComboBox()
    End Sub
End Class
