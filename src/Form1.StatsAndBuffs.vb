' Turns gear totals held in Variables and the buff checkboxes into the displayed spell power, hit,
' haste and crit, and shows a gem button for each gear slot that has socket data. updateRatings
' rebuilds every rating from scratch, while the checkbox handlers shift the displayed text up or
' down by the same amounts, so both paths must use the same formulas or toggling drifts.
' updateCompareBoxes keeps the previous DPS, crit and hit as a baseline and shows the change
' against it. The Load menu item reloads data, processes the gear, then refreshes the ratings and
' the gem buttons in that order.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Update Data Boxes / Sort Gear"

    ''' <summary>
    ''' Each slot's gear entry is a ";"-separated record, and fields 5 to 7 decide whether its gem
    ''' button is shown. An empty entry splits into a single element (UBound 0), so the button's
    ''' visibility is left as it was rather than hidden.
    ''' </summary>
    Private Sub updateGemBoxes()
        Dim tempstring() As String = Split(Variables.CurrentGear("Head"), ";")
        If UBound(tempstring) > 0 Then
            If ((tempstring(5) <> "") Or (tempstring(6) <> "") Or (tempstring(7) <> "")) Then
                HeadGemButt.Show()
            Else : HeadGemButt.Hide() : End If
        End If
        tempstring = Split(Variables.CurrentGear("Neck"), ";")
        If UBound(tempstring) > 0 Then
            If ((tempstring(5) <> "") Or (tempstring(6) <> "") Or (tempstring(7) <> "")) Then
                NeckGemButt.Show()
            Else : NeckGemButt.Hide() : End If
        End If
        tempstring = Split(Variables.CurrentGear("Shoulder"), ";")
        If UBound(tempstring) > 0 Then
            If ((tempstring(5) <> "") Or (tempstring(6) <> "") Or (tempstring(7) <> "")) Then
                ShoulderGemButt.Show()
            Else : ShoulderGemButt.Hide() : End If
        End If
        tempstring = Split(Variables.CurrentGear("Back"), ";")
        If UBound(tempstring) > 0 Then
            If ((tempstring(5) <> "") Or (tempstring(6) <> "") Or (tempstring(7) <> "")) Then
                BackGemButt.Show()
            Else : BackGemButt.Hide() : End If
        End If
        tempstring = Split(Variables.CurrentGear("Chest"), ";")
        If UBound(tempstring) > 0 Then
            If ((tempstring(5) <> "") Or (tempstring(6) <> "") Or (tempstring(7) <> "")) Then
                ChestGemButt.Show()
            Else : ChestGemButt.Hide() : End If
        End If
        tempstring = Split(Variables.CurrentGear("Wrist"), ";")
        If UBound(tempstring) > 0 Then
            If ((tempstring(5) <> "") Or (tempstring(6) <> "") Or (tempstring(7) <> "")) Then
                WristGemButt.Show()
            Else : WristGemButt.Hide() : End If
        End If
        tempstring = Split(Variables.CurrentGear("MainHand"), ";")
        If UBound(tempstring) > 0 Then
            If ((tempstring(5) <> "") Or (tempstring(6) <> "") Or (tempstring(7) <> "")) Then
                MainHandGemButt.Show()
            Else : MainHandGemButt.Hide() : End If
        End If
        tempstring = Split(Variables.CurrentGear("OffHand"), ";")
        If UBound(tempstring) > 0 Then
            If ((tempstring(5) <> "") Or (tempstring(6) <> "") Or (tempstring(7) <> "")) Then
                OffhandGemButt.Show()
            Else : OffhandGemButt.Hide() : End If
        End If
        tempstring = Split(Variables.CurrentGear("Relic"), ";")
        If UBound(tempstring) > 0 Then
            If ((tempstring(5) <> "") Or (tempstring(6) <> "") Or (tempstring(7) <> "")) Then
                RelicGemButt.Show()
            Else : RelicGemButt.Hide() : End If
        End If
        tempstring = Split(Variables.CurrentGear("Hands"), ";")
        If UBound(tempstring) > 0 Then
            If ((tempstring(5) <> "") Or (tempstring(6) <> "") Or (tempstring(7) <> "")) Then
                HandsGemButt.Show()
            Else : HandsGemButt.Hide() : End If
        End If
        tempstring = Split(Variables.CurrentGear("Waist"), ";")
        If UBound(tempstring) > 0 Then
            ' Waist is the one slot that also shows its button when its enchant entry equals this
            ' value, even with fields 5 to 7 empty.
            If ((tempstring(5) <> "") Or (tempstring(6) <> "") Or (tempstring(7) <> "") Or (Variables.CurrentEnchants("Waist") = "1230012")) Then
                WaistGemButt.Show()
            Else : WaistGemButt.Hide() : End If
        End If
        tempstring = Split(Variables.CurrentGear("Legs"), ";")
        If UBound(tempstring) > 0 Then
            If ((tempstring(5) <> "") Or (tempstring(6) <> "") Or (tempstring(7) <> "")) Then
                LegsGemButt.Show()
            Else : LegsGemButt.Hide() : End If
        End If
        tempstring = Split(Variables.CurrentGear("Feet"), ";")
        If UBound(tempstring) > 0 Then
            If ((tempstring(5) <> "") Or (tempstring(6) <> "") Or (tempstring(7) <> "")) Then
                FeetGemButt.Show()
            Else : FeetGemButt.Hide() : End If
        End If
        tempstring = Split(Variables.CurrentGear("Finger1"), ";")
        If UBound(tempstring) > 0 Then
            If ((tempstring(5) <> "") Or (tempstring(6) <> "") Or (tempstring(7) <> "")) Then
                Finger1GemButt.Show()
            Else : Finger1GemButt.Hide() : End If
        End If
        tempstring = Split(Variables.CurrentGear("Finger2"), ";")
        If UBound(tempstring) > 0 Then
            If ((tempstring(5) <> "") Or (tempstring(6) <> "") Or (tempstring(7) <> "")) Then
                Finger2GemButt.Show()
            Else : Finger2GemButt.Hide() : End If
        End If
        tempstring = Split(Variables.CurrentGear("Trinket1"), ";")
        If UBound(tempstring) > 0 Then
            If ((tempstring(5) <> "") Or (tempstring(6) <> "") Or (tempstring(7) <> "")) Then
                Trinket1GemButt.Show()
            Else : Trinket1GemButt.Hide() : End If
        End If
        tempstring = Split(Variables.CurrentGear("Trinket2"), ";")
        If UBound(tempstring) > 0 Then
            If ((tempstring(5) <> "") Or (tempstring(6) <> "") Or (tempstring(7) <> "")) Then
                Trinket2GemButt.Show()
            Else : Trinket2GemButt.Hide() : End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes spell power, hit, haste and crit percent from the gear totals, the buff
    ''' checkboxes and the user's Add boxes. Nothing is recalculated until a level is chosen,
    ''' because the level selects the rating and intellect rows.
    ''' </summary>
    Public Sub updateRatings()
        ' Perform Calculations
        If ShamanLevel.Text <> "" Then
            ' A blank or non-numeric Add box leaves its value at 0. Any other text is converted
            ' implicitly to a number.
            Dim AddSPVal As Integer = 0
            Dim AddHitVal As Integer = 0
            Dim AddHasteVal As Integer = 0
            Dim AddCritPercVal As Decimal = 0
            Dim AddCritRateVal As Integer = 0

            ' Ancestoral Knowledge gives Int bonus
            Dim timesAncKnowPercent As Decimal = 1 + ((CInt(AncestralKnowledge.Text) * 2) / 100)
            If timesAncKnowPercent = 0 Then
                timesAncKnowPercent = 1
            End If

            ' ADD Stats
            If IsNumeric(AddSpellDmg.Text) Then
                AddSPVal = AddSpellDmg.Text
            End If
            If IsNumeric(AddHitRate.Text) Then
                AddHitVal = AddHitRate.Text
            End If
            If IsNumeric(AddHasteRate.Text) Then
                AddHasteVal = AddHasteRate.Text
            End If
            If IsNumeric(AddCritPerc.Text) Then
                AddCritPercVal = AddCritPerc.Text
            End If
            If IsNumeric(AddCritRate.Text) Then
                AddCritRateVal = AddCritRate.Text
            End If

            Dim totalIntel As Integer
            Dim ratingCritPercent As Decimal
            Dim critChance As Decimal
            Dim intelCritPercent As Decimal
            Dim GoFTWVal As Integer = 0
            Dim FlametongueVal As Integer = 0
            Dim TotemOfWrathVal As Integer = 0
            Dim GoToWVal As Integer = 0
            Dim TotemCompareLevel As Integer

            '*********************************************************************
            ' Flametongue Weapon
            If FlameTongueWeapon.Checked Then
                ' Base Flametongue spell power for the level, scaled by 10% per ElementalWeapons
                ' point and rounded. For example, a base of 211 with 3 points gives 211 * 1.3 =
                ' 274.3, so 274.
                FlametongueVal = Math.Round(((Variables.Spells("FLT" & ShamanLevel.Text) * ((1 + ElementalWeapons.Text / 10)))), 0)
                If GoFTWCheckBox.Checked = True Then
                    ' The glyph's 2% crit counts only while Flametongue itself is checked.
                    GoFTWVal = 2
                Else : GoFTWVal = 0 : End If
            End If

            ' Totem of Wrath
            TotemOfWrathVal = 0 ' Default SP addition is 0
            If TotemofWrath.Checked Then
                ' Levels below 80 use the level-70 totem entry and all others use the level-80
                ' entry. The text is compared to the number by implicit conversion.
                TotemCompareLevel = 80
                If ShamanLevel.Text < 80 Then
                    TotemCompareLevel = 70
                End If
                TotemOfWrathVal = Variables.TotemHash("TOW" & TotemCompareLevel)
            End If

            ' Glyph of Totem of Wrath
            GoToWVal = 0
            If GoToWCheckBox.Checked = True Then
                TotemCompareLevel = 80
                If ShamanLevel.Text < 80 Then
                    TotemCompareLevel = 70
                End If
                If GoToWCheckBox.Checked Then
                    ' The glyph adds 30% of the totem's value whether or not the totem box is
                    ' checked. Storing into an Integer rounds the result, e.g. 280 * 0.3 = 84.
                    GoToWVal = (CInt(Variables.TotemHash("TOW" & TotemCompareLevel)) * 0.3)
                End If
            End If

            ' SP, hit, haste
            SpellPower.Text = (Variables.SPFromGear + FlametongueVal + TotemOfWrathVal + GoToWVal + AddSPVal)
            HitRating.Text = (Variables.HitFromGear + AddHitVal)
            HasteRating.Text = (Variables.HasteFromGear + AddHasteVal)

            ' The crit row for the level is a comma list: element 0 divides crit rating into a
            ' percentage, and element 1 multiplies intellect into a percentage. The intellect row
            ' for the race holds one value per level starting at 70.
            Dim ratingsForShamanLvl() As String = Split(Variables.Ratings("Crit" & ShamanLevel.Text), ",")
            Dim intelForLvlRace() As String = Split(Variables.Intellect(RaceSelect.Text), ",")

            ' Crit rating and percentage calculations
            totalIntel = intelForLvlRace(ShamanLevel.Text - 70)
            ' For example, 200 gear crit rating plus 20 added, divided by 44, gives 5%.
            ratingCritPercent = (Variables.CritFromGear + AddCritRateVal) / ratingsForShamanLvl(0)
            ' Intellect from gear plus the base for level and race is scaled by the talent
            ' multiplier, converted to a percentage, and given a flat 2.2% added.
            intelCritPercent = (((Variables.IntFromGear + totalIntel) * timesAncKnowPercent) * ratingsForShamanLvl(1)) + 2.2
            critChance = ratingCritPercent + intelCritPercent
            ' The sum is rounded to two places before the fixed 5%, the glyph's 2% and the user's
            ' added percentage are applied. So 9.876 becomes 9.88, then 14.88, or 16.88 with the
            ' glyph.
            CritPercent.Text = Math.Round(critChance, 2) + 5 + GoFTWVal + AddCritPercVal

        End If
    End Sub

    ''' <summary>
    ''' The first call, while PrevDPS is still 0, only records a baseline. Each later call shows the
    ''' change from the previous call and then makes the current values the new baseline. For
    ''' example, 3000 then 3120 DPS shows +120.
    ''' </summary>
    Private Sub updateCompareBoxes()
        If Variables.PrevDPS <> 0 Then
            DiffDPSText.Text = (CInt(DPSforCycle.Text) - Variables.PrevDPS)
            ' The "%" suffix is stripped before converting, since the effective rate boxes display
            ' it.
            DiffCritText.Text = (CDec(EffectiveCritRate.Text.Replace("%", "")) - Variables.PrevCrit)
            DiffHitText.Text = (CDec(EffectiveHitRate.Text.Replace("%", "")) - Variables.PrevHit)
        End If
        Variables.PrevDPS = DPSforCycle.Text
        Variables.PrevCrit = EffectiveCritRate.Text.Replace("%", "")
        Variables.PrevHit = EffectiveHitRate.Text.Replace("%", "")
    End Sub

#End Region

#Region "Checkboxes etc"
    ''' <summary>
    ''' Adjusts the displayed values in place instead of calling updateRatings, using the same
    ''' Flametongue formula so that checking and unchecking cancel out. It is skipped while
    ''' LoadDisable is set or before spell data is present, which keeps loading from adding the
    ''' bonus on top of recomputed values.
    ''' </summary>
    Private Sub FlameTongueWeapon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlameTongueWeapon.CheckedChanged
        If ((ShamanLevel.Text <> "") And (Variables.Spells("FLT70") <> "") And (Variables.LoadDisable = False)) Then
            If FlameTongueWeapon.Checked = True Then
                SpellPower.Text = (SpellPower.Text + Math.Round((Variables.Spells("FLT" & ShamanLevel.Text) * ((1 + ElementalWeapons.Text / 10))), 0))
                If GoFTWCheckBox.Checked = True Then
                    CritPercent.Text = (CDec(CritPercent.Text) + 2.0)
                End If
            Else
                SpellPower.Text = (SpellPower.Text - Math.Round((Variables.Spells("FLT" & ShamanLevel.Text) * ((1 + ElementalWeapons.Text / 10))), 0))
                If GoFTWCheckBox.Checked = True Then
                    CritPercent.Text = (CDec(CritPercent.Text) - 2.0)
                End If
            End If
            ' Negative results are clamped to 0, so a toggle made from a clamped value no longer
            ' cancels exactly.
            If CInt(SpellPower.Text) < 0 Then SpellPower.Text = 0
            If CInt(CritPercent.Text) < 0 Then CritPercent.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Adds or removes the totem's spell power using the same 70/80 level choice as updateRatings,
    ''' and moves the AddCritLabel value by 3. Unlike the Flametongue handler, this one does not
    ''' check LoadDisable.
    ''' </summary>
    Private Sub TotemofWrath_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotemofWrath.CheckedChanged
        If ((ShamanLevel.Text <> "" And Variables.TotemHash("TOW70") <> "")) Then
            Dim TotemCompareLevel As Integer = 80
            If ShamanLevel.Text < 80 Then TotemCompareLevel = 70
            If TotemofWrath.Checked = True Then
                SpellPower.Text = SpellPower.Text + CInt(Variables.TotemHash("TOW" & TotemCompareLevel))
                AddCritLabel.Text = AddCritLabel.Text + 3
            Else
                SpellPower.Text = SpellPower.Text - CInt(Variables.TotemHash("TOW" & TotemCompareLevel))
                AddCritLabel.Text = AddCritLabel.Text - 3
            End If
        End If
    End Sub
    Private Sub EbonPlaguebringer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EbonPlaguebringer.CheckedChanged
        ' Curse of Elements and Ebon Plaguebringer are kept mutually exclusive. Unchecking the
        ' other box raises its own handler, which then finds only one box checked and does
        ' nothing.
        If EbonPlaguebringer.Checked = True And CurseofElements.Checked = True Then
            CurseofElements.Checked = False
        End If
    End Sub
    Private Sub CurseofElements_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CurseofElements.CheckedChanged
        If EbonPlaguebringer.Checked = True And CurseofElements.Checked = True Then
            EbonPlaguebringer.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' One handler serves all five Add boxes, and each edit triggers a full recalculation unless a
    ''' load is in progress.
    ''' </summary>
    Private Sub AddSpellDmg_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddSpellDmg.TextChanged, AddCritRate.TextChanged, AddCritPerc.TextChanged, AddHitRate.TextChanged, AddHasteRate.TextChanged
        If Not Variables.LoadDisable Then
            updateRatings()
        End If
    End Sub
    Private Sub CycleSelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CycleSelect.SelectedIndexChanged
        If CycleSelect.Text <> "" Then
            Variables.CYCLE = CycleSelect.Text
        Else
            ' An empty selection falls back to the "LB Spam" cycle, and the combo box is set to
            ' match.
            Variables.CYCLE = "LB Spam"
            CycleSelect.Text = "LB Spam"
        End If
    End Sub
    Private Sub GoFTWCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoFTWCheckBox.CheckedChanged
        ' Empty crit text is treated as 0 so the arithmetic below can convert it.
        If CritPercent.Text = "" Then
            CritPercent.Text = "0"
        End If
        ' Mirrors updateRatings: the 2% applies only while Flametongue is checked, so toggling the
        ' glyph alone changes nothing.
        If FlameTongueWeapon.Checked = True Then
            If GoFTWCheckBox.Checked = True Then
                CritPercent.Text = CDec(CritPercent.Text) + 2
            Else
                CritPercent.Text = CDec(CritPercent.Text) - 2
            End If
        End If
    End Sub

    Private Sub GoLCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoLCheckBox.CheckedChanged
        If GoLCheckBox.Checked = True Then
            ' Stores a multiplier in Variables rather than changing any displayed value.
            Variables.StoredGoLvBCheck = 0.1D
        Else
            Variables.StoredGoLvBCheck = 0
        End If
    End Sub

    Private Sub GoLBCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoLBCheckBox.CheckedChanged
        If GoLBCheckBox.Checked = True Then
            ' Stores 0.04 in Variables when checked and 0 otherwise, with no change to the
            ' displayed ratings.
            Variables.StoredGoLBCheck = 0.04D
        Else
            Variables.StoredGoLBCheck = 0
        End If
    End Sub

    ''' <summary>
    ''' Adds or removes 30% of the level's totem value to the displayed spell power, independent of
    ''' the totem checkbox, matching the glyph term in updateRatings.
    ''' </summary>
    Private Sub GoToWCheckBox_CheckChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoToWCheckBox.CheckedChanged
        If ((ShamanLevel.Text <> "" And Variables.TotemHash("TOW70") <> "")) Then
            Dim TotemCompareLevel As Integer = 0
            If ShamanLevel.Text < 80 Then
                TotemCompareLevel = 70
            Else
                TotemCompareLevel = 80
            End If
            If GoToWCheckBox.Checked = True Then
                SpellPower.Text = CInt(SpellPower.Text) + (CInt(Variables.TotemHash("TOW" & TotemCompareLevel)) * 0.3)
            Else
                SpellPower.Text = CInt(SpellPower.Text) - (CInt(Variables.TotemHash("TOW" & TotemCompareLevel)) * 0.3)
            End If
            ' Spell power is clamped at 0 so that unchecking can never show a negative value.
            If CInt(SpellPower.Text) < 0 Then
                SpellPower.Text = 0
            End If
        End If
    End Sub
#End Region

#Region "SortGearDropDown"
    ''' <summary>
    ''' Turning on Sorted orders each of the 17 gear drop-downs alphabetically by item text and
    ''' keeps items added later in order.
    ''' </summary>
    Public Sub sortGearDropDown()
        HeadCombo.Sorted = True
        NeckCombo.Sorted = True
        ShouldersCombo.Sorted = True
        BackCombo.Sorted = True
        ChestCombo.Sorted = True
        WristCombo.Sorted = True
        MainHandCombo.Sorted = True
        OffHandCombo.Sorted = True
        RelicCombo.Sorted = True
        HandsCombo.Sorted = True
        WaistCombo.Sorted = True
        LegsCombo.Sorted = True
        FeetCombo.Sorted = True
        Finger1Combo.Sorted = True
        Finger2Combo.Sorted = True
        Trinket1Combo.Sorted = True
        Trinket2Combo.Sorted = True
    End Sub
#End Region

#Region "Menu Clicks"
    Private Sub LoadSavedDataToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LoadSavedDataToolStripMenuItem.Click
        ' The order matters: the character data must be loaded and its gear processed before the
        ' ratings and gem buttons are rebuilt from the results.
        DataFiles.LoadCharacterData()
        Armory.processGearInfo()
        updateRatings()
        updateGemBoxes()
    End Sub

    Private Sub SaveCharacterDataToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveCharacterDataToolStripMenuItem.Click
        ' Save the current data to a file
        If (CharSelect.Text <> "") And (RealmSelect.Text <> "") Then
            DataFiles.SaveCharacterData()
            MessageBox.Show("Character Saved.")
        Else
            MessageBox.Show("No character selected.")
        End If
    End Sub
#End Region


    End Class
