''' <summary>
''' Runs a comparison of every stored item for one gear slot against the item currently equipped
''' there. StartButton_Click first takes a baseline model result, then swaps in each candidate and
''' its default gems, re-runs the same process-and-model sequence, and lists the damage difference
''' and item stats in DGV. The shared CurrentGear and CurrentGems entries for the slot are changed
''' during the loop and restored afterwards. getHashTable and getGem read the itemSlot field and
''' stored default gems to supply the candidates and their gem text.
''' </summary>
Public Class ItemComparison

    ''' <summary>
    ''' Set from SlotCombo at the start of each run, and read by getHashTable, so it must be
    ''' assigned before that call.
    ''' </summary>
    Dim itemSlot As String = ""

    Private Sub ItemComparison_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

    End Sub

    Private Sub StartButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartButton.Click
        ' With no slot chosen, the click does nothing.
        If SlotCombo.Text <> "" Then
            ' Both controls stay disabled until the whole loop finishes, so a second run cannot
            ' start partway through.
            StartButton.Enabled = False
            SlotCombo.Enabled = False
            Dim CurrentItem As String
            Dim CurrentItemGems As String
            DGV.Rows.Clear()
            itemSlot = SlotCombo.Text
            CurrentItem = CurrentGear(itemSlot)
            CurrentItemGems = CurrentGems(itemSlot)


            'get current dps
            'first have to run model
            doModelRun()
            ' The baseline is taken before any gear changes, so every diffDPS is measured against
            ' the equipped item.
            Dim CurrentDPS As Integer = parseTenResults()
            ' Emptied so that each candidate's run is read from index 0, as the loop below does.
            rawDamage.Clear()
            Dim slotHash As Hashtable = getHashTable()
            Dim CurrentItemInfo As DictionaryEntry
            For Each CurrentItemInfo In slotHash
                Dim TempDPS As Integer
                Dim diffDPS As Integer
                Dim gem1text, gem2text, gem3text As String
                ' Entries are compared as whole strings, so the equipped item itself is skipped.
                ' Hashtable order is not fixed, so row order is arbitrary.
                If CurrentItemInfo.Value <> CurrentItem Then
                    'set current item to new item
                    CurrentGear(itemSlot) = CurrentItemInfo.Value
                    gem1text = "0"
                    gem2text = "0"
                    gem3text = "0"
                    ' Fields 5 to 7 of the semicolon-separated item hold gem codes, which getGem
                    ' turns into default gems.
                    Dim gemArray() As String = Split(CurrentItemInfo.Value, ";")
                    If gemArray(5) <> "0" Or gemArray(5) <> "" Then
                        gem1text = getGem(gemArray(5))
                    End If
                    If gemArray(6) <> "0" Or gemArray(6) <> "" Then
                        gem2text = getGem(gemArray(6))
                    End If
                    If gemArray(7) <> "0" Or gemArray(7) <> "" Then
                        gem3text = getGem(gemArray(7))
                    End If
                    ' Slots without a gem keep "0", so the value always has three parts, such as
                    ' "0;0;0".
                    CurrentGems(itemSlot) = gem1text & ";" & gem2text & ";" & gem3text
                    processGearInfo()
                    'first have to run model
                    Form1.updateRatings()
                    moveToStorageStats()
                    doModelRun()
                    TempDPS = parseTenResults()

                    rawDamage.Clear()
                    ' For example, a baseline of 3000 and a candidate result of 3120 give 120.
                    ' With UpgradeOnly checked, only positive differences add a row, so 0 is left
                    ' out.
                    diffDPS = TempDPS - CurrentDPS
                    Dim itemArray() As String = Split(CurrentItemInfo.Value, ";")
                    ' need to get the extra items to put into the datagridview
                    If (UpgradeOnly.Checked And diffDPS > 0) Or Not UpgradeOnly.Checked Then
                        Dim TempSP As Integer = 0
                        Dim TempCrit As Integer = 0
                        Dim TempHaste As Integer = 0
                        Dim TempHit As Integer = 0
                        ' An empty field counts as 0. Any other text goes through CInt.
                        If itemArray(11) <> "" Then
                            TempSP = CInt(itemArray(11))
                        End If
                        If itemArray(13) <> "" Then
                            TempCrit = CInt(itemArray(13))
                        End If
                        If itemArray(14) <> "" Then
                            TempHaste = CInt(itemArray(14))
                        End If
                        If itemArray(12) <> "" Then
                            TempHit = CInt(itemArray(12))
                        End If

                        DGV.Rows.Add(itemArray(2), diffDPS, TempSP, TempCrit, TempHaste, TempHit)
                    End If
                End If
            Next
            'set object back to current item
            CurrentGear(itemSlot) = CurrentItem
            ' After the gear is restored, the same processing chain runs again so that the derived
            ' ratings and stats match the equipped item.
            CurrentGems(itemSlot) = CurrentItemGems
            'have to do another serial process with the new items
            processGearInfo()
            Form1.updateRatings()
            moveToStorageStats()

            StartButton.Enabled = True
            SlotCombo.Enabled = True
        End If
    End Sub

    Private Sub ICCloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ICCloseButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Finger1 and Finger2 share FingerArray, and Trinket1 and Trinket2 share TrinketArray. An
    ''' unknown slot returns the new empty table, so the comparison loop adds no rows.
    ''' </summary>
    Private Function getHashTable() As Hashtable
        Dim slotHash As New Hashtable
        Select Case itemSlot
            Case "Head"
                slotHash = HeadArray
            Case "Neck"
                slotHash = NeckArray
            Case "Shoulder"
                slotHash = ShoulderArray
            Case "Back"
                slotHash = BackArray
            Case "Chest"
                slotHash = ChestArray
            Case "Wrist"
                slotHash = WristArray
            Case "MainHand"
                slotHash = MainHandArray
            Case "OffHand"
                slotHash = OffHandArray
            Case "Hands"
                slotHash = HandsArray
            Case "Waist"
                slotHash = WaistArray
            Case "Legs"
                slotHash = LegsArray
            Case "Feet"
                slotHash = FeetArray
            Case "Finger1"
                slotHash = FingerArray
            Case "Finger2"
                slotHash = FingerArray
            Case "Trinket1"
                slotHash = TrinketArray
            Case "Trinket2"
                slotHash = TrinketArray
        End Select
        Return slotHash
    End Function


    ''' <summary>
    ''' Only the codes "1", "2", "4" and "8" map to a stored default gem. For example, "4" gives
    ''' StoredDefYellowGem, and any other code returns "0".
    ''' </summary>
    Private Function getGem(ByVal color As String) As String
        Dim item As String = "0"
        Select Case color
            Case "1"
                item = StoredDefMetaGem
            Case "2"
                item = StoredDefRedGem
            Case "4"
                item = StoredDefYellowGem
            Case "8"
                item = StoredDefBlueGem

        End Select
        Return item
    End Function


End Class
