Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub SetSaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetSaveButton.Click
        'This code will save the current gear set as a simple string
        'separated by commas.  Type names are separated by periods and
        'are parsed on load.  The set is then incorporated in hashtable.

        If SetCombo.Text <> "" Then
            ' The saved string has three sections separated by periods. The first holds the set
            ' name and 17 item IDs, the second 17 gem values and the third 17 enchant IDs, each
            ' comma separated. Slot order here must match the indexes used on load.
            Dim ItemSet As String = ""
            ' The name is field 0 of the first section, so commas and periods are taken out of it;
            ' they would shift every field read back on load.
            SetCombo.Text = Replace(Replace(SetCombo.Text, ",", ""), ".", "")
            ItemSet = ItemSet + SetCombo.Text + ","
            ItemSet = ItemSet & (getItemIDFromName(HeadCombo.Text) & ",")
            ItemSet = ItemSet & (getItemIDFromName(NeckCombo.Text) & ",")
            ItemSet = ItemSet & (getItemIDFromName(ShouldersCombo.Text) & ",")
            ItemSet = ItemSet & (getItemIDFromName(BackCombo.Text) & ",")
            ItemSet = ItemSet & (getItemIDFromName(ChestCombo.Text) & ",")
            ItemSet = ItemSet & (getItemIDFromName(WristCombo.Text) & ",")
            ItemSet = ItemSet & (getItemIDFromName(MainHandCombo.Text) & ",")
            ItemSet = ItemSet & (getItemIDFromName(OffHandCombo.Text) & ",")
            ItemSet = ItemSet & (getItemIDFromName(RelicCombo.Text) & ",")
            ItemSet = ItemSet & (getItemIDFromName(HandsCombo.Text) & ",")
            ItemSet = ItemSet & (getItemIDFromName(WaistCombo.Text) & ",")
            ItemSet = ItemSet & (getItemIDFromName(LegsCombo.Text) & ",")
            ItemSet = ItemSet & (getItemIDFromName(FeetCombo.Text) & ",")
            ItemSet = ItemSet & (getItemIDFromName(Finger1Combo.Text) & ",")
            ItemSet = ItemSet & (getItemIDFromName(Finger2Combo.Text) & ",")
            ItemSet = ItemSet & (getItemIDFromName(Trinket1Combo.Text) & ",")
            ' A period, not a comma, closes the item section, because load splits on periods
            ' first.
            ItemSet = ItemSet & (getItemIDFromName(Trinket2Combo.Text) & ".")

            ItemSet = ItemSet & (CurrentGems("Head") & ",")
            ItemSet = ItemSet & (CurrentGems("Neck") & ",")
            ItemSet = ItemSet & (CurrentGems("Shoulder") & ",")
            ItemSet = ItemSet & (CurrentGems("Back") & ",")
            ItemSet = ItemSet & (CurrentGems("Chest") & ",")
            ItemSet = ItemSet & (CurrentGems("Wrist") & ",")
            ItemSet = ItemSet & (CurrentGems("MainHand") & ",")
            ItemSet = ItemSet & (CurrentGems("OffHand") & ",")
            ItemSet = ItemSet & (CurrentGems("Relic") & ",")
            ItemSet = ItemSet & (CurrentGems("Hands") & ",")
            ItemSet = ItemSet & (CurrentGems("Waist") & ",")
            ItemSet = ItemSet & (CurrentGems("Legs") & ",")
            ItemSet = ItemSet & (CurrentGems("Feet") & ",")
            ItemSet = ItemSet & (CurrentGems("Finger1") & ",")
            ItemSet = ItemSet & (CurrentGems("Finger2") & ",")
            ItemSet = ItemSet & (CurrentGems("Trinket1") & ",")
            ItemSet = ItemSet & (CurrentGems("Trinket2") & ".")

            ' Mode 0 turns the stored enchant into the ID written here, and load uses mode 1 to
            ' turn that ID back, so the two modes must stay paired.
            ItemSet = ItemSet & (getEnchantInfo(CurrentEnchants("Head"), 0) & ",")
            ItemSet = ItemSet & (getEnchantInfo(CurrentEnchants("Neck"), 0) & ",")
            ItemSet = ItemSet & (getEnchantInfo(CurrentEnchants("Shoulder"), 0) & ",")
            ItemSet = ItemSet & (getEnchantInfo(CurrentEnchants("Back"), 0) & ",")
            ItemSet = ItemSet & (getEnchantInfo(CurrentEnchants("Chest"), 0) & ",")
            ItemSet = ItemSet & (getEnchantInfo(CurrentEnchants("Wrist"), 0) & ",")
            ItemSet = ItemSet & (getEnchantInfo(CurrentEnchants("MainHand"), 0) & ",")
            ItemSet = ItemSet & (getEnchantInfo(CurrentEnchants("OffHand"), 0) & ",")
            ItemSet = ItemSet & (getEnchantInfo(CurrentEnchants("Relic"), 0) & ",")
            ItemSet = ItemSet & (getEnchantInfo(CurrentEnchants("Hands"), 0) & ",")
            ItemSet = ItemSet & (getEnchantInfo(CurrentEnchants("Waist"), 0) & ",")
            ItemSet = ItemSet & (getEnchantInfo(CurrentEnchants("Legs"), 0) & ",")
            ItemSet = ItemSet & (getEnchantInfo(CurrentEnchants("Feet"), 0) & ",")
            ItemSet = ItemSet & (getEnchantInfo(CurrentEnchants("Finger1"), 0) & ",")
            ItemSet = ItemSet & (getEnchantInfo(CurrentEnchants("Finger2"), 0) & ",")
            ItemSet = ItemSet & (getEnchantInfo(CurrentEnchants("Trinket1"), 0) & ",")
            ' There is no trailing separator, so this section splits into exactly 17 fields.
            ItemSet = ItemSet & getEnchantInfo(CurrentEnchants("Trinket2"), 0)

            ' Saving under an existing name replaces that set's string.
            GearSetHash(SetCombo.Text) = ItemSet
            ' Keeps the list free of duplicate names when a set is saved again.
            If SetCombo.Items.Contains(SetCombo.Text) = False Then SetCombo.Items.Add(SetCombo.Text)
            MessageBox.Show("Set saved")
        End If
    End Sub

    Private Sub SetLoadButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetLoadButton.Click
        'Load data in a set to the gear boxes.
        ' A name that was never saved loads nothing and leaves the gear as it is.
        If GearSetHash.ContainsKey(SetCombo.Text) Then
            ' Stays True while the slot boxes and tables are refilled, and is reset only after the
            ' last enchant is added.
            LoadDisable = True
            ' The Add calls below would fail on keys left over from the previous set, so all three
            ' tables are emptied first.
            CurrentGems.Clear()
            currentGear.Clear()
            CurrentEnchants.Clear()
            'load text into appropriate boxes

            Dim ItemComma() As String
            Dim GearComma() As String
            Dim GemComma() As String
            Dim EnchantComma() As String

            ItemComma = Split(CStr(GearSetHash(SetCombo.Text)), ".")
            ' Field 0 holds the set name, so items are read from index 1 while gems and enchants
            ' start at 0.
            GearComma = Split(ItemComma(0), ",")
            GemComma = Split(ItemComma(1), ",")
            EnchantComma = Split(ItemComma(2), ",")

            'Load the strings for the main form
            HeadCombo.Text = CStr(getItemNameFromId(GearComma(1)))
            ' Slot keys must match the keys used for gems and enchants, for example "Shoulder" for
            ' the shoulders box.
            getItemfromTextbox("Head", HeadCombo.Text)

            NeckCombo.Text = CStr(getItemNameFromId(GearComma(2)))
            getItemfromTextbox("Neck", NeckCombo.Text)

            ShouldersCombo.Text = CStr(getItemNameFromId(GearComma(3)))
            getItemfromTextbox("Shoulder", ShouldersCombo.Text)

            BackCombo.Text = CStr(getItemNameFromId(GearComma(4)))
            getItemfromTextbox("Back", BackCombo.Text)

            ChestCombo.Text = CStr(getItemNameFromId(GearComma(5)))
            getItemfromTextbox("Chest", ChestCombo.Text)

            WristCombo.Text = CStr(getItemNameFromId(GearComma(6)))
            getItemfromTextbox("Wrist", WristCombo.Text)

            MainHandCombo.Text = CStr(getItemNameFromId(GearComma(7)))
            getItemfromTextbox("MainHand", MainHandCombo.Text)

            OffHandCombo.Text = CStr(getItemNameFromId(GearComma(8)))
            getItemfromTextbox("OffHand", OffHandCombo.Text)

            RelicCombo.Text = CStr(getItemNameFromId(GearComma(9)))
            getItemfromTextbox("Relic", RelicCombo.Text)

            HandsCombo.Text = CStr(getItemNameFromId(GearComma(10)))
            getItemfromTextbox("Hands", HandsCombo.Text)

            WaistCombo.Text = CStr(getItemNameFromId(GearComma(11)))
            getItemfromTextbox("Waist", WaistCombo.Text)

            LegsCombo.Text = CStr(getItemNameFromId(GearComma(12)))
            getItemfromTextbox("Legs", LegsCombo.Text)

            FeetCombo.Text = CStr(getItemNameFromId(GearComma(13)))
            getItemfromTextbox("Feet", FeetCombo.Text)

            Finger1Combo.Text = CStr(getItemNameFromId(GearComma(14)))
            getItemfromTextbox("Finger1", Finger1Combo.Text)

            Finger2Combo.Text = CStr(getItemNameFromId(GearComma(15)))
            getItemfromTextbox("Finger2", Finger2Combo.Text)

            Trinket1Combo.Text = CStr(getItemNameFromId(GearComma(16)))
            getItemfromTextbox("Trinket1", Trinket1Combo.Text)

            Trinket2Combo.Text = CStr(getItemNameFromId(GearComma(17)))
            getItemfromTextbox("Trinket2", Trinket2Combo.Text)

            'these are hashtable items holding the selected gem IDs.
            CurrentGems.Add("Head", GemComma(0))
            CurrentGems.Add("Neck", GemComma(1))
            CurrentGems.Add("Shoulder", GemComma(2))
            CurrentGems.Add("Back", GemComma(3))
            CurrentGems.Add("Chest", GemComma(4))
            CurrentGems.Add("Wrist", GemComma(5))
            CurrentGems.Add("MainHand", GemComma(6))
            CurrentGems.Add("OffHand", GemComma(7))
            CurrentGems.Add("Relic", GemComma(8))

            CurrentGems.Add("Hands", GemComma(9))
            CurrentGems.Add("Waist", GemComma(10))
            CurrentGems.Add("Legs", GemComma(11))
            CurrentGems.Add("Feet", GemComma(12))
            CurrentGems.Add("Finger1", GemComma(13))
            CurrentGems.Add("Finger2", GemComma(14))
            CurrentGems.Add("Trinket1", GemComma(15))
            CurrentGems.Add("Trinket2", GemComma(16))

            'since these are items and not text, the enchant is looked up
            'from the enchant ID saved in the string.
            CurrentEnchants.Add("Head", getEnchantInfo(EnchantComma(0), 1))
            CurrentEnchants.Add("Neck", getEnchantInfo(EnchantComma(1), 1))
            CurrentEnchants.Add("Shoulder", getEnchantInfo(EnchantComma(2), 1))
            CurrentEnchants.Add("Back", getEnchantInfo(EnchantComma(3), 1))
            CurrentEnchants.Add("Chest", getEnchantInfo(EnchantComma(4), 1))
            CurrentEnchants.Add("Wrist", getEnchantInfo(EnchantComma(5), 1))
            CurrentEnchants.Add("MainHand", getEnchantInfo(EnchantComma(6), 1))
            CurrentEnchants.Add("OffHand", getEnchantInfo(EnchantComma(7), 1))
            CurrentEnchants.Add("Relic", getEnchantInfo(EnchantComma(8), 1))
            CurrentEnchants.Add("Hands", getEnchantInfo(EnchantComma(9), 1))
            CurrentEnchants.Add("Waist", getEnchantInfo(EnchantComma(10), 1))
            CurrentEnchants.Add("Legs", getEnchantInfo(EnchantComma(11), 1))
            CurrentEnchants.Add("Feet", getEnchantInfo(EnchantComma(12), 1))
            CurrentEnchants.Add("Finger1", getEnchantInfo(EnchantComma(13), 1))
            CurrentEnchants.Add("Finger2", getEnchantInfo(EnchantComma(14), 1))
            CurrentEnchants.Add("Trinket1", getEnchantInfo(EnchantComma(15), 1))
            CurrentEnchants.Add("Trinket2", getEnchantInfo(EnchantComma(16), 1))

            LoadDisable = False
            ' Clears damage from the previous run, as preRunTasks does before a model run.
            rawDamage.Clear()

            'Needs a full gear parse to calculate set bonsues
            processGearInfo()

            '"Registration" goes here.  This will make sure that talents are synchronized.
            doTalentCheck()
            updateRatings()

            ' These fill the run stats the model reads, so they must come before doModelRun.
            moveToStorageChar()
            moveToStorageStats()

            doModelRun()

            parseModelResults()

            updateCompareBoxes()
            updateGemBoxes()

        End If
    End Sub

    Private Sub SetDeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetDeleteButton.Click
        'Delete a set from the dictionary
        If SetCombo.Text <> "" Then
            ' The message below shows whenever a name is entered, whether or not a set was saved
            ' under it.
            GearSetHash.Remove(SetCombo.Text)
            SetCombo.Items.Remove(SetCombo.Text)
            MessageBox.Show("Set deleted")
        End If
    End Sub

'------------------------------------------------------------------------------------------------

    Private Function checkValues()
        'This ensures that stat values have been entered.
        Dim ValuesOK As Boolean = True

        'Must plug in values for three general things
        If ShamanLevel.Text = "" Or SpellPower.Text = "" Or CritPercent.Text = "" Then
            ' Checks do not stop at the first failure, so one click can show more than one error
            ' box.
            MessageBox.Show("Enter some stats.", "Invalid Everything", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValuesOK = False
        End If

        'Restrain possible false values for level and cycle choices.
        If ShamanLevel.Text <> "" Then
            ' Non-numeric text gets the level message. CInt rounds halves to even, so "74.5" becomes
            ' 74 and still counts as below 75.
            If Not IsNumeric(ShamanLevel.Text) OrElse CInt(ShamanLevel.Text) < 70 Then
                MessageBox.Show("This program only models level 70 and up.  Adjust your level.", "Invalid Level", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ValuesOK = False
            End If
            ' CYCLE must equal one of these exact names for the Lava Burst level rule to apply.
            If IsNumeric(ShamanLevel.Text) AndAlso CInt(ShamanLevel.Text) < 75 And (CYCLE = "LB/LvB" Or CYCLE = "LB/CL/LvB") Then
                MessageBox.Show("Lava Burst is not valid for sub-level 75.  Adjust your level or cycle.", "Invalid Selection", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ValuesOK = False
            End If
        End If

        ' True only when every check above passed.
        Return ValuesOK

    End Function

    ''' <summary>
    ''' Runs before each model run so that stats come from the form as it stands, not from an
    ''' earlier run.
    ''' </summary>
    Private Sub preRunTasks()
        'Clear rawdamage for multiple runs.
        rawDamage.Clear()
        'Create the character statsc runstats() from current stats on the form.
        moveToStorageChar()
        'Create item stats from equipped item info.
        moveToStorageStats()
        'Arrange gear to fit talent specs.
        doTalentCheck()
    End Sub

    '-------------------------------------------------------------------------------------------


End Class
