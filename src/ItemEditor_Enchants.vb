''' <summary>
''' Edits enchant records kept as semicolon-separated strings in two shared dictionaries:
''' Variables.EnchantHash_Name, keyed by name, and Variables.EnchantHash_Id, keyed by ID. The combo
''' box is filled from the ID dictionary. Picking an entry looks up its record by name and spreads
''' the fields over the text boxes. Save and delete change both dictionaries, rewrite
''' Data/enchants.data from the name dictionary one record per line, and refill the combo box.
''' </summary>
Public Class ItemEditor_Enchants
    Private Sub ItemEditor_Enchants_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        processComboBox()
    End Sub

    Private Sub EnchantComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnchantComboBox.SelectedIndexChanged
        ' Combo entries read "Name ; (Slot)", so splitting on " ; " leaves the enchant name in
        ' element 0: "Foo ; (Head)" gives "Foo".
        Dim name() As String = Split(EnchantComboBox.Text, " ; ")
        ' Records hold ID;Name;Slot;SpDmg;Crit;Hit;Haste;Int;Stam, and indexing below throws if a
        ' record has fewer than nine fields.
        Dim line() As String = Split(Variables.EnchantHash_Name.Item(name(0)), ";")
        IDTextBox.Text = line(0)
        NameTextBox.Text = line(1)
        ' The slot is stored as a number and shown as a name.
        SlotTextBox.Text = getSlotName(line(2))
        SpDmgTextBox.Text = line(3)
        CritTextBox.Text = line(4)
        HitTextBox.Text = line(5)
        HasteTextBox.Text = line(6)
        IntTextBox.Text = line(7)
        StamTextBox.Text = line(8)
    End Sub

    Private Sub EnchEditSaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnchEditSaveButton.Click
        ' With nothing selected or typed there is no record to replace.
        If EnchantComboBox.Text = "" Then Exit Sub
        Try
            Dim name() As String = Split(EnchantComboBox.Text, " ; ")
            ' An unrecognised slot text is kept as typed and written into the record unchanged.
            Dim slot As String = getSlotID(SlotTextBox.Text)

            ' Builds the record in the same nine-field order the selection handler reads, so a
            ' semicolon typed into any box would add a field and shift the rest.
            Dim newenchant As String = IDTextBox.Text & ";" & NameTextBox.Text & ";" & slot & ";" & SpDmgTextBox.Text & ";" & CritTextBox.Text & ";" & HitTextBox.Text & ";" & HasteTextBox.Text & ";" & IntTextBox.Text & ";" & StamTextBox.Text

            ' The old name key is removed before the new one is added, so a rename does not leave
            ' both keys. A new name that another enchant already has is refused first, and the
            ' Catch reports it.
            If NameTextBox.Text <> name(0) And Variables.EnchantHash_Name.ContainsKey(NameTextBox.Text) Then Throw New ArgumentException("Another enchant is named " & NameTextBox.Text & ".")
            Variables.EnchantHash_Name.Remove(name(0))
            Variables.EnchantHash_Name.Add(NameTextBox.Text, newenchant)
            ' Assigning through Item adds the ID if it is absent and replaces its record if it is
            ' present.
            Variables.EnchantHash_Id.Item(IDTextBox.Text) = newenchant

            ' False means overwrite, so the whole file is rebuilt from the name dictionary instead
            ' of being appended to.
            Dim f As New IO.StreamWriter("Data/enchants.data", False)
            Dim enchantEnum As IDictionaryEnumerator = Variables.EnchantHash_Name.GetEnumerator
            Dim enchant As Object
            While enchantEnum.MoveNext
                enchant = enchantEnum.Current
                ' Empty record values are skipped and do not become blank lines.
                If enchant.value <> "" Then
                    f.WriteLine(enchant.value)
                End If
            End While
            f.Close()

            ' Refilling shows a renamed or new entry and also clears the selection.
            processComboBox()

            MessageBox.Show("Enchant saved")
        Catch ex As Exception
            ' Any failure lands here, including the duplicate-name refusal, and dictionary changes
            ' made before the failure stay in memory.
            MessageBox.Show("Error while saving:" & ControlChars.NewLine & ex.Message)
        End Try
    End Sub

    Private Sub EnchEditDeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnchEditDeleteButton.Click
        If EnchantComboBox.Text = "" Then Exit Sub
        Try
            ' Removes by the name taken from the combo text and by whatever ID is currently in the
            ' ID box.
            Variables.EnchantHash_Name.Remove(Split(EnchantComboBox.Text, " ; ")(0))
            Variables.EnchantHash_Id.Remove(IDTextBox.Text)

            Dim f As New IO.StreamWriter("Data/enchants.data", False)
            Dim enchantEnum As IDictionaryEnumerator = Variables.EnchantHash_Name.GetEnumerator
            Dim enchant As Object
            While enchantEnum.MoveNext
                enchant = enchantEnum.Current
                ' Unlike save, every value is written here, including empty ones.
                f.WriteLine(enchant.value)
            End While
            f.Close()

            processComboBox()

            MessageBox.Show("Enchant deleted")
        Catch ex As Exception
            MessageBox.Show("Error while deleting:" & ControlChars.NewLine & ex.Message)
        End Try
    End Sub

    Private Sub EnchEditCloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnchEditCloseButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Slot numbers without a case, such as "15", come back unchanged, so they still display.
    ''' </summary>
    Private Function getSlotName(ByVal id As String) As String
        Dim slot As String = id
        Select Case id
            Case "1"
                slot = "Head"
            Case "2"
                slot = "Neck"
            Case "3"
                slot = "Shoulders"
            Case "4"
                slot = "Shirt"
            Case "5"
                slot = "Chest"
            Case "6"
                slot = "Waist"
            Case "7"
                slot = "Legs"
            Case "8"
                slot = "Feet"
            Case "9"
                slot = "Wrist"
            Case "10"
                slot = "Hands"
            Case "11"
                slot = "Finger"
            Case "12"
                slot = "Trinket"
            Case "13"
                slot = "OneHanded"
            Case "14"
                slot = "Shield"
            Case "16"
                slot = "Back"
            Case "17"
                slot = "TwoHanded"
            Case "19"
                slot = "Tabard"
            Case "21"
                slot = "MainHand"
            Case "23"
                slot = "OffHand"
            Case "28"
                slot = "Relic"
        End Select
        Return slot
    End Function

    ''' <summary>
    ''' Uses the same pairs as getSlotName in reverse, so a slot shown as a bare number is saved as
    ''' that number.
    ''' </summary>
    Private Function getSlotID(ByVal slot As String) As String
        Dim id As String = slot
        Select Case slot
            Case "Head"
                id = "1"
            Case "Neck"
                id = "2"
            Case "Shoulders"
                id = "3"
            Case "Shirt"
                id = "4"
            Case "Chest"
                id = "5"
            Case "Waist"
                id = "6"
            Case "Legs"
                id = "7"
            Case "Feet"
                id = "8"
            Case "Wrist"
                id = "9"
            Case "Hands"
                id = "10"
            Case "Finger"
                id = "11"
            Case "Trinket"
                id = "12"
            Case "OneHanded"
                id = "13"
            Case "Shield"
                id = "14"
            Case "Back"
                id = "16"
            Case "TwoHanded"
                id = "17"
            Case "Tabard"
                id = "19"
            Case "MainHand"
                id = "21"
            Case "OffHand"
                id = "23"
            Case "Relic"
                id = "28"
        End Select
        Return id
    End Function

    ''' <summary>
    ''' Adds one entry per record in the ID dictionary, in the "Name ; (Slot)" form that the
    ''' selection handler and the buttons split on " ; ".
    ''' </summary>
    Private Sub processComboBox()
        EnchantComboBox.Items.Clear()
        Dim item As DictionaryEntry
        Dim name As String
        Dim slot As String
        Dim line() As String
        Dim enumer As IDictionaryEnumerator = Variables.EnchantHash_Id.GetEnumerator
        While enumer.MoveNext
            item = enumer.Current
            line = Split(item.Value, ";")
            name = line(1)
            If name = "" Then name = "Unknown"
            slot = getSlotName(line(2))
            EnchantComboBox.Items.Add(line(1) & " ; " & "(" & slot & ")")
        End While
        ' Sorting orders the list by display text, whatever order the dictionary enumerates in.
        EnchantComboBox.Sorted = True
        ' Clearing the text leaves no selection, so save and delete exit at once until an entry is
        ' picked.
        EnchantComboBox.Text = ""
    End Sub
End Class
