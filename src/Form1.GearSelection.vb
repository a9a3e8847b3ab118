' Handles a selection change in any of the seventeen gear-slot combo boxes and then recomputes
' everything that depends on the equipped gear. The sender's control name picks one Select Case
' branch. That branch looks up the chosen item's semicolon-delimited record in AllItemsArray_Name
' by its display text and stores it under the slot's key in CurrentGear. It then resets that
' slot's entry in CurrentGems and shows or hides the slot's gem button from fields 5 to 7 of the
' record. After the branch, a fixed sequence of recalculation calls runs, and the model run is
' gated on sanityCheck. LoadDisable is shared form state: while it is True, the whole handler does
' nothing.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SelectedIndexChanged also fires when code sets a combo's selection, not only when the user
    ''' picks an item, which is why the body is guarded by LoadDisable.
    ''' </summary>
    Private Sub Gear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeadCombo.SelectedIndexChanged, NeckCombo.SelectedIndexChanged, ShouldersCombo.SelectedIndexChanged, BackCombo.SelectedIndexChanged, ChestCombo.SelectedIndexChanged, WristCombo.SelectedIndexChanged, MainHandCombo.SelectedIndexChanged, OffHandCombo.SelectedIndexChanged, HandsCombo.SelectedIndexChanged, WaistCombo.SelectedIndexChanged, LegsCombo.SelectedIndexChanged, FeetCombo.SelectedIndexChanged, Finger1Combo.SelectedIndexChanged, Finger2Combo.SelectedIndexChanged, Trinket1Combo.SelectedIndexChanged, Trinket2Combo.SelectedIndexChanged, RelicCombo.SelectedIndexChanged
        ' While LoadDisable is True, code can fill or restore the combos without overwriting
        ' CurrentGear or CurrentGems and without running the model once per slot.
        If LoadDisable = False Then
            ' sender is typed as Object, so .name is resolved late at run time. The slot is
            ' identified only by the control's Name, so renaming a combo makes it match no case
            ' below, and the recalculation after End Select still runs with no slot updated.
            Dim SlotName As String = sender.name.ToString
            Select Case SlotName
                Case "HeadCombo"
                    ' The combo text is used directly as the lookup key, so the displayed item
                    ' names must match the keys of AllItemsArray_Name exactly.
                    CurrentGear("Head") = AllItemsArray_Name(HeadCombo.Text)
                    ' A newly chosen item starts with no gems, with one "0" per socket position,
                    ' so gems chosen for the previous item are not carried over.
                    CurrentGems("Head") = "0;0;0"
                    ' The split record must have at least eight fields, because indices 5, 6 and 7
                    ' are read unconditionally. A shorter record throws IndexOutOfRangeException
                    ' before the button is updated.
                    Dim HeadGearString() As String = Split(CurrentGear("Head"), ";")
                    ' Shows the button when at least one of fields 5 to 7 differs from "0" and at
                    ' least one is non-empty. For example, fields "2;0;0" show it, while "0;0;0"
                    ' hide it. All three empty also hide it: the first clause is true, but the
                    ' second is false.
                    If (HeadGearString(5) <> "0" Or HeadGearString(6) <> "0" Or HeadGearString(7) <> "0") And (HeadGearString(5) <> "" Or HeadGearString(6) <> "" Or HeadGearString(7) <> "") Then
                        HeadGemButt.Show()
                    Else
                        HeadGemButt.Hide()
                    End If
                ' This and every later case repeat the Head pattern for their own slot key and gem
                ' button. A change to the record layout or the socket test must be made in all
                ' seventeen cases.
                Case "NeckCombo"
                    CurrentGear("Neck") = AllItemsArray_Name(NeckCombo.Text)
                    CurrentGems("Neck") = "0;0;0"
                    Dim NeckGearString() As String = Split(CurrentGear("Neck"), ";")
                    If (NeckGearString(5) <> "0" Or NeckGearString(6) <> "0" Or NeckGearString(7) <> "0") And (NeckGearString(5) <> "" Or NeckGearString(6) <> "" Or NeckGearString(7) <> "") Then
                        NeckGemButt.Show()
                    Else
                        NeckGemButt.Hide()
                    End If
                Case "ShouldersCombo"
                    ' The dictionary key "Shoulder" differs from the control name
                    ' "ShouldersCombo". Any other code reading CurrentGear or CurrentGems must use
                    ' "Shoulder".
                    CurrentGear("Shoulder") = AllItemsArray_Name(ShouldersCombo.Text)
                    CurrentGems("Shoulder") = "0;0;0"
                    Dim ShoulderGearString() As String = Split(CurrentGear("Shoulder"), ";")
                    If (ShoulderGearString(5) <> "0" Or ShoulderGearString(6) <> "0" Or ShoulderGearString(7) <> "0") And (ShoulderGearString(5) <> "" Or ShoulderGearString(6) <> "" Or ShoulderGearString(7) <> "") Then
                        ShoulderGemButt.Show()
                    Else
                        ShoulderGemButt.Hide()
                    End If
                Case "BackCombo"
                    CurrentGear("Back") = AllItemsArray_Name(BackCombo.Text)
                    CurrentGems("Back") = "0;0;0"
                    Dim BackGearString() As String = Split(CurrentGear("Back"), ";")
                    If (BackGearString(5) <> "0" Or BackGearString(6) <> "0" Or BackGearString(7) <> "0") And (BackGearString(5) <> "" Or BackGearString(6) <> "" Or BackGearString(7) <> "") Then
                        BackGemButt.Show()
                    Else
                        BackGemButt.Hide()
                    End If
                Case "ChestCombo"
                    CurrentGear("Chest") = AllItemsArray_Name(ChestCombo.Text)
                    CurrentGems("Chest") = "0;0;0"
                    Dim ChestGearString() As String = Split(CurrentGear("Chest"), ";")
                    If (ChestGearString(5) <> "0" Or ChestGearString(6) <> "0" Or ChestGearString(7) <> "0") And (ChestGearString(5) <> "" Or ChestGearString(6) <> "" Or ChestGearString(7) <> "") Then
                        ChestGemButt.Show()
                    Else
                        ChestGemButt.Hide()
                    End If
                Case "WristCombo"
                    CurrentGear("Wrist") = AllItemsArray_Name(WristCombo.Text)
                    CurrentGems("Wrist") = "0;0;0"
                    Dim WristGearString() As String = Split(CurrentGear("Wrist"), ";")
                    If (WristGearString(5) <> "0" Or WristGearString(6) <> "0" Or WristGearString(7) <> "0") And (WristGearString(5) <> "" Or WristGearString(6) <> "" Or WristGearString(7) <> "") Then
                        WristGemButt.Show()
                    Else
                        WristGemButt.Hide()
                    End If
                Case "MainHandCombo"
                    CurrentGear("MainHand") = AllItemsArray_Name(MainHandCombo.Text)
                    CurrentGems("MainHand") = "0;0;0"
                    Dim MainHandGearString() As String = Split(CurrentGear("MainHand"), ";")
                    If (MainHandGearString(5) <> "0" Or MainHandGearString(6) <> "0" Or MainHandGearString(7) <> "0") And (MainHandGearString(5) <> "" Or MainHandGearString(6) <> "" Or MainHandGearString(7) <> "") Then
                        MainHandGemButt.Show()
                    Else
                        MainHandGemButt.Hide()
                    End If
                Case "OffHandCombo"
                    CurrentGear("OffHand") = AllItemsArray_Name(OffHandCombo.Text)
                    CurrentGems("OffHand") = "0;0;0"
                    Dim OffHandGearString() As String = Split(CurrentGear("OffHand"), ";")
                    If (OffHandGearString(5) <> "0" Or OffHandGearString(6) <> "0" Or OffHandGearString(7) <> "0") And (OffHandGearString(5) <> "" Or OffHandGearString(6) <> "" Or OffHandGearString(7) <> "") Then
                        ' The button is written OffhandGemButt with a lowercase h. VB identifiers
                        ' are case-insensitive, so this refers to the same control however it is
                        ' declared.
                        OffhandGemButt.Show()
                    Else
                        OffhandGemButt.Hide()
                    End If
                Case "HandsCombo"
                    CurrentGear("Hands") = AllItemsArray_Name(HandsCombo.Text)
                    CurrentGems("Hands") = "0;0;0"
                    Dim HandsGearString() As String = Split(CurrentGear("Hands"), ";")
                    If (HandsGearString(5) <> "0" Or HandsGearString(6) <> "0" Or HandsGearString(7) <> "0") And (HandsGearString(5) <> "" Or HandsGearString(6) <> "" Or HandsGearString(7) <> "") Then
                        HandsGemButt.Show()
                    Else
                        HandsGemButt.Hide()
                    End If
                Case "WaistCombo"
                    CurrentGear("Waist") = AllItemsArray_Name(WaistCombo.Text)
                    CurrentGems("Waist") = "0;0;0"
                    Dim WaistGearString() As String = Split(CurrentGear("Waist"), ";")
                    If (WaistGearString(5) <> "0" Or WaistGearString(6) <> "0" Or WaistGearString(7) <> "0") And (WaistGearString(5) <> "" Or WaistGearString(6) <> "" Or WaistGearString(7) <> "") Then
                        WaistGemButt.Show()
                    Else
                        WaistGemButt.Hide()
                    End If
                    ' This runs after the socket test, so it can show the waist gem button even
                    ' when the item's fields 5 to 7 would hide it. CurrentEnchants is not reset
                    ' when the item changes, so an enchant set earlier keeps applying to the new
                    ' waist item.
                    If CurrentEnchants("Waist") = "1230012" Then WaistGemButt.Show()
                Case "Finger1Combo"
                    CurrentGear("Finger1") = AllItemsArray_Name(Finger1Combo.Text)
                    CurrentGems("Finger1") = "0;0;0"
                    Dim Finger1GearString() As String = Split(CurrentGear("Finger1"), ";")
                    If (Finger1GearString(5) <> "0" Or Finger1GearString(6) <> "0" Or Finger1GearString(7) <> "0") And (Finger1GearString(5) <> "" Or Finger1GearString(6) <> "" Or Finger1GearString(7) <> "") Then
                        Finger1GemButt.Show()
                    Else
                        Finger1GemButt.Hide()
                    End If
                Case "Finger2Combo"
                    CurrentGear("Finger2") = AllItemsArray_Name(Finger2Combo.Text)
                    CurrentGems("Finger2") = "0;0;0"
                    Dim Finger2GearString() As String = Split(CurrentGear("Finger2"), ";")
                    If (Finger2GearString(5) <> "0" Or Finger2GearString(6) <> "0" Or Finger2GearString(7) <> "0") And (Finger2GearString(5) <> "" Or Finger2GearString(6) <> "" Or Finger2GearString(7) <> "") Then
                        Finger2GemButt.Show()
                    Else
                        Finger2GemButt.Hide()
                    End If
                Case "Trinket1Combo"
                    CurrentGear("Trinket1") = AllItemsArray_Name(Trinket1Combo.Text)
                    CurrentGems("Trinket1") = "0;0;0"
                    Dim Trinket1GearString() As String = Split(CurrentGear("Trinket1"), ";")
                    If (Trinket1GearString(5) <> "0" Or Trinket1GearString(6) <> "0" Or Trinket1GearString(7) <> "0") And (Trinket1GearString(5) <> "" Or Trinket1GearString(6) <> "" Or Trinket1GearString(7) <> "") Then
                        Trinket1GemButt.Show()
                    Else
                        Trinket1GemButt.Hide()
                    End If
                Case "Trinket2Combo"
                    CurrentGear("Trinket2") = AllItemsArray_Name(Trinket2Combo.Text)
                    CurrentGems("Trinket2") = "0;0;0"
                    Dim Trinket2GearString() As String = Split(CurrentGear("Trinket2"), ";")
                    If (Trinket2GearString(5) <> "0" Or Trinket2GearString(6) <> "0" Or Trinket2GearString(7) <> "0") And (Trinket2GearString(5) <> "" Or Trinket2GearString(6) <> "" Or Trinket2GearString(7) <> "") Then
                        Trinket2GemButt.Show()
                    Else
                        Trinket2GemButt.Hide()
                    End If
                Case "RelicCombo"
                    CurrentGear("Relic") = AllItemsArray_Name(RelicCombo.Text)
                    CurrentGems("Relic") = "0;0;0"
                    Dim RelicGearString() As String = Split(CurrentGear("Relic"), ";")
                    If (RelicGearString(5) <> "0" Or RelicGearString(6) <> "0" Or RelicGearString(7) <> "0") And (RelicGearString(5) <> "" Or RelicGearString(6) <> "" Or RelicGearString(7) <> "") Then
                        RelicGemButt.Show()
                    Else
                        RelicGemButt.Hide()
                    End If
                ' Legs and Feet come after Relic, but each control name matches exactly one case,
                ' so the order of cases has no effect.
                Case "LegsCombo"
                    CurrentGear("Legs") = AllItemsArray_Name(LegsCombo.Text)
                    CurrentGems("Legs") = "0;0;0"
                    Dim LegsGearString() As String = Split(CurrentGear("Legs"), ";")
                    If (LegsGearString(5) <> "0" Or LegsGearString(6) <> "0" Or LegsGearString(7) <> "0") And (LegsGearString(5) <> "" Or LegsGearString(6) <> "" Or LegsGearString(7) <> "") Then
                        LegsGemButt.Show()
                    Else
                        LegsGemButt.Hide()
                    End If
                Case "FeetCombo"
                    CurrentGear("Feet") = AllItemsArray_Name(FeetCombo.Text)
                    CurrentGems("Feet") = "0;0;0"
                    Dim FeetGearString() As String = Split(CurrentGear("Feet"), ";")
                    If (FeetGearString(5) <> "0" Or FeetGearString(6) <> "0" Or FeetGearString(7) <> "0") And (FeetGearString(5) <> "" Or FeetGearString(6) <> "" Or FeetGearString(7) <> "") Then
                        FeetGemButt.Show()
                    Else
                        FeetGemButt.Hide()
                    End If
            End Select
            ' rawDamage is emptied before any recalculation, so entries from the previous gear set
            ' are not mixed into the next run.
            rawDamage.Clear()
            ' processGearInfo, doTalentCheck and updateRatings run on every gear change, including
            ' when sanityCheck later returns False.
            processGearInfo()
            doTalentCheck()
            updateRatings()
            ' When sanityCheck returns False, none of the five calls below run, so the compare
            ' boxes keep the values from the last run that passed.
            If sanityCheck() Then
                ' Both storage moves run before doModelRun, and parseModelResults and
                ' updateCompareBoxes run after it, in the order written here.
                moveToStorageChar()
                moveToStorageStats()
                doModelRun()
                parseModelResults()
                ' This is the last step of the chain, so the compare boxes are updated only after
                ' parseModelResults has run for this gear change.
                updateCompareBoxes()
            End If
        End If
    End Sub

End Class
