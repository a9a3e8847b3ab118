' Saves, loads and deletes named gear sets kept in GearSetHash, and checks form input before a
' model run. A set is stored as one string with three period-separated sections. The first holds
' the set name and seventeen item IDs, the second seventeen gem values, and the third seventeen
' enchant values, each in a fixed slot order from Head to Trinket2. Loading splits that string,
' refills the slot combos and the CurrentGems and CurrentEnchants tables, and then reruns gear
' parsing, talent checks, stat storage and the model so that the results match the loaded gear.
' checkValues and preRunTasks are the validation and setup steps used around a run.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the set string slot by slot, in the same order the load handler reads it back.
    ''' Changing the order or count of fields in any section here means changing the indexes there
    ''' as well. The string has the shape "Name,id1,...,id17.g1,...,g17.e1,...,e17", and an empty
    ''' name saves nothing.
    ''' </summary>
    Private Sub SetSaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetSaveButton.Click
        'This code will save the current gear set as a simple string
        'separated by commas.  Type names are separated by periods and
        'are parsed on load.  The set is then incorporated in hashtable.

        If SetCombo.Text <> "" Then
            Dim ItemSet As String = ""
            ' The name is field 0 of the first section, so commas and periods are taken out of it;
            ' they would shift every field read back on load.
            SetCombo.Text = Replace(Replace(SetCombo.Text, ",", ""), ".", "")
            ItemSet = ItemSet + SetCombo.Text + ","
            ' Item IDs are stored rather than names, and the load handler turns them back into
            ' names with getItemNameFromId.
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
            ' The last gear field ends with a period instead of a comma, which closes the first
            ' section. The gem section ends the same way, so a Split on periods yields gear, gems
            ' and enchants as sections 0, 1 and 2.
            ItemSet = ItemSet & (getItemIDFromName(Trinket2Combo.Text) & ".")

            ' Gem values are copied from CurrentGems as they are, keyed by slot name. The key is
            ' Shoulder even though the combo is ShouldersCombo.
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

            ' Each enchant field is what getEnchantInfo returns with 0 for the slot's current
            ' enchant. The load handler passes the same field back to getEnchantInfo with 1.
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
            ' No separator follows the last field, so the enchant section splits into exactly
            ' seventeen values.
            ItemSet = ItemSet & getEnchantInfo(CurrentEnchants("Trinket2"), 0)

            ' Assigning by key overwrites any set saved earlier under the same name. The combo
            ' list gains the name only the first time it is saved.
            GearSetHash(SetCombo.Text) = ItemSet
            If SetCombo.Items.Contains(SetCombo.Text) = False Then SetCombo.Items.Add(SetCombo.Text)
            MessageBox.Show("Set saved")
        End If
    End Sub

    Private Sub SetLoadButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetLoadButton.Click
        'Load data in a set to the gear boxes.
        ' A name that was never saved loads nothing and leaves the gear as it is.
        If GearSetHash.ContainsKey(SetCombo.Text) Then
            ' LoadDisable stays True from here until every slot's gear, gems and enchants have
            ' been restored below.
            LoadDisable = True
            CurrentGems.Clear()
            CurrentGear.Clear()
            CurrentEnchants.Clear()
            'load text into appropriate boxes

            Dim SetSections() As String
            Dim GearIds() As String
            Dim GemIds() As String
            Dim EnchantIds() As String

            ' The stored string splits into SetSections(0) with the name plus 17 IDs,
            ' SetSections(1) with 17 gem values and SetSections(2) with 17 enchant values.
            SetSections = Split(CStr(GearSetHash(SetCombo.Text)), ".")
            GearIds = Split(SetSections(0), ",")
            GemIds = Split(SetSections(1), ",")
            EnchantIds = Split(SetSections(2), ",")

            'Load the strings for the main form
            HeadCombo.Text = CStr(getItemNameFromId(GearIds(1)))
            ' GearIds(0) holds the set name, so gear fields start at index 1 and run to 17, one
            ' ahead of the gem and enchant indexes. Each combo is filled first, and
            ' getItemfromTextbox then reads that text for its slot.
            getItemfromTextbox("Head", HeadCombo.Text)

            NeckCombo.Text = CStr(getItemNameFromId(GearIds(2)))
            getItemfromTextbox("Neck", NeckCombo.Text)

            ShouldersCombo.Text = CStr(getItemNameFromId(GearIds(3)))
            getItemfromTextbox("Shoulder", ShouldersCombo.Text)

            BackCombo.Text = CStr(getItemNameFromId(GearIds(4)))
            getItemfromTextbox("Back", BackCombo.Text)

            ChestCombo.Text = CStr(getItemNameFromId(GearIds(5)))
            getItemfromTextbox("Chest", ChestCombo.Text)

            WristCombo.Text = CStr(getItemNameFromId(GearIds(6)))
            getItemfromTextbox("Wrist", WristCombo.Text)

            MainHandCombo.Text = CStr(getItemNameFromId(GearIds(7)))
            getItemfromTextbox("MainHand", MainHandCombo.Text)

            OffHandCombo.Text = CStr(getItemNameFromId(GearIds(8)))
            getItemfromTextbox("OffHand", OffHandCombo.Text)

            RelicCombo.Text = CStr(getItemNameFromId(GearIds(9)))
            getItemfromTextbox("Relic", RelicCombo.Text)

            HandsCombo.Text = CStr(getItemNameFromId(GearIds(10)))
            getItemfromTextbox("Hands", HandsCombo.Text)

            WaistCombo.Text = CStr(getItemNameFromId(GearIds(11)))
            getItemfromTextbox("Waist", WaistCombo.Text)

            LegsCombo.Text = CStr(getItemNameFromId(GearIds(12)))
            getItemfromTextbox("Legs", LegsCombo.Text)

            FeetCombo.Text = CStr(getItemNameFromId(GearIds(13)))
            getItemfromTextbox("Feet", FeetCombo.Text)

            Finger1Combo.Text = CStr(getItemNameFromId(GearIds(14)))
            getItemfromTextbox("Finger1", Finger1Combo.Text)

            Finger2Combo.Text = CStr(getItemNameFromId(GearIds(15)))
            getItemfromTextbox("Finger2", Finger2Combo.Text)

            Trinket1Combo.Text = CStr(getItemNameFromId(GearIds(16)))
            getItemfromTextbox("Trinket1", Trinket1Combo.Text)

            Trinket2Combo.Text = CStr(getItemNameFromId(GearIds(17)))
            getItemfromTextbox("Trinket2", Trinket2Combo.Text)

            'these are hashtable items holding the selected gem IDs.
            CurrentGems.Add("Head", GemIds(0))
            ' Gem fields go back into CurrentGems in the order they were written, so index 0 is
            ' Head and index 16 is Trinket2.
            CurrentGems.Add("Neck", GemIds(1))
            CurrentGems.Add("Shoulder", GemIds(2))
            CurrentGems.Add("Back", GemIds(3))
            CurrentGems.Add("Chest", GemIds(4))
            CurrentGems.Add("Wrist", GemIds(5))
            CurrentGems.Add("MainHand", GemIds(6))
            CurrentGems.Add("OffHand", GemIds(7))
            CurrentGems.Add("Relic", GemIds(8))

            CurrentGems.Add("Hands", GemIds(9))
            CurrentGems.Add("Waist", GemIds(10))
            CurrentGems.Add("Legs", GemIds(11))
            CurrentGems.Add("Feet", GemIds(12))
            CurrentGems.Add("Finger1", GemIds(13))
            CurrentGems.Add("Finger2", GemIds(14))
            CurrentGems.Add("Trinket1", GemIds(15))
            CurrentGems.Add("Trinket2", GemIds(16))

            'since these are items and not text, the enchant is looked up
            'from the enchant ID saved in the string.
            CurrentEnchants.Add("Head", getEnchantInfo(EnchantIds(0), 1))
            CurrentEnchants.Add("Neck", getEnchantInfo(EnchantIds(1), 1))
            CurrentEnchants.Add("Shoulder", getEnchantInfo(EnchantIds(2), 1))
            CurrentEnchants.Add("Back", getEnchantInfo(EnchantIds(3), 1))
            CurrentEnchants.Add("Chest", getEnchantInfo(EnchantIds(4), 1))
            CurrentEnchants.Add("Wrist", getEnchantInfo(EnchantIds(5), 1))
            CurrentEnchants.Add("MainHand", getEnchantInfo(EnchantIds(6), 1))
            CurrentEnchants.Add("OffHand", getEnchantInfo(EnchantIds(7), 1))
            CurrentEnchants.Add("Relic", getEnchantInfo(EnchantIds(8), 1))
            CurrentEnchants.Add("Hands", getEnchantInfo(EnchantIds(9), 1))
            CurrentEnchants.Add("Waist", getEnchantInfo(EnchantIds(10), 1))
            CurrentEnchants.Add("Legs", getEnchantInfo(EnchantIds(11), 1))
            CurrentEnchants.Add("Feet", getEnchantInfo(EnchantIds(12), 1))
            CurrentEnchants.Add("Finger1", getEnchantInfo(EnchantIds(13), 1))
            CurrentEnchants.Add("Finger2", getEnchantInfo(EnchantIds(14), 1))
            CurrentEnchants.Add("Trinket1", getEnchantInfo(EnchantIds(15), 1))
            CurrentEnchants.Add("Trinket2", getEnchantInfo(EnchantIds(16), 1))

            ' LoadDisable is lowered and rawDamage emptied before the recalculation chain, so
            ' damage from an earlier run does not mix into this one.
            LoadDisable = False
            rawDamage.Clear()

            'Needs a full gear parse to calculate set bonsues
            processGearInfo()

            '"Registration" goes here.  This will make sure that talents are synchronized.
            doTalentCheck()
            updateRatings()

            ' Gear parsing, the talent check and ratings run before character and item stats are
            ' copied into storage. Storage is filled before doModelRun and parseModelResults, and
            ' the compare and gem boxes are refreshed last from those results.
            moveToStorageChar()
            moveToStorageStats()

            doModelRun()

            parseModelResults()

            updateCompareBoxes()
            updateGemBoxes()

        End If
    End Sub

    ''' <summary>
    ''' Removing a name that was never saved changes neither the table nor the combo list. Only an
    ''' empty combo text skips the handler.
    ''' </summary>
    Private Sub SetDeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetDeleteButton.Click
        'Delete a set from the dictionary
        If SetCombo.Text <> "" Then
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
            ' Each failed check shows its own message and sets ValuesOK to False, but the later
            ' checks still run, so one set of entries can raise several messages.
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
            ' IsNumeric is tested first so that AndAlso skips CInt on text that is not a number.
            ' For example, level 72 with cycle LB/LvB fails only this check, while level 65 with
            ' the same cycle fails both this check and the one above.
            If IsNumeric(ShamanLevel.Text) AndAlso CInt(ShamanLevel.Text) < 75 And (CYCLE = "LB/LvB" Or CYCLE = "LB/CL/LvB") Then
                MessageBox.Show("Lava Burst is not valid for sub-level 75.  Adjust your level or cycle.", "Invalid Selection", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ValuesOK = False
            End If
        End If

        ' The result is True only when none of the checks failed.
        Return ValuesOK

    End Function

    ''' <summary>
    ''' Clears rawDamage, copies character stats and then item stats into storage, and then runs the
    ''' talent check. The load handler calls the same steps but runs doTalentCheck before the two
    ''' storage copies.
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
