' Reads and writes a character's settings as a line-based .char text file, and fills shared lookup
' tables and Form1 drop-downs from semicolon-separated data files. SaveCharacterData writes five
' parts in order: the version, then comma lists of basic info, talents and combat options, then
' gear sets. Each gear set has three period-separated parts (item IDs, gem values, enchant IDs),
' and LoadCharacterData reads every field back by the same position. getItemIDFromName,
' getItemNameFromId and getEnchantInfo convert between names or records and IDs using the tables
' that loadGearData and loadEnchantData fill. Those loaders must run before a character is loaded,
' and CheckDirs before a save so the target folder exists.
Imports System.IO

Module DataFiles

    ''' <summary>
    ''' Asks for a .char file and copies its fields onto Form1 controls and the shared gear, gem,
    ''' enchant and gear-set tables. Each section sits in its own Try, so a short or malformed line
    ''' logs a message to TextBox1 and the later sections still load. Fields set before the failing
    ''' index stay applied. For example, a combat line of 15 fields sets everything up to
    ''' combat(14). Then combat(15) throws, and the default gems and latency keep their old values.
    ''' </summary>
    Public Sub LoadCharacterData()
        Dim strVersion As String = My.Application.Info.Version.ToString
        Dim strLastVersion As String = ""
        Dim CharSaveFile(), parts(), talents(), combat() As String
        ' Held True for the whole load. It is reset after the outer Try, so it returns to False
        ' even when the dialog is cancelled or an error is caught.
        LoadDisable = True

        Try
            ' Cancelling the dialog skips everything below and leaves the current state untouched.
            Dim oDR As DialogResult = Form1.LoadChar.ShowDialog()
            If oDR = Windows.Forms.DialogResult.OK Then
                ' The current tables and the set list are cleared before the file is read, so the
                ' Add calls further down start from empty tables. If the file read then fails,
                ' they stay empty.
                CurrentGear.Clear()
                CurrentGems.Clear()
                CurrentEnchants.Clear()
                GearSetHash.Clear()
                Form1.SetCombo.Items.Clear()
                CharSaveFile = File.ReadAllLines(Form1.LoadChar.FileName)
                'Check version
                strLastVersion = CharSaveFile(0)
                ' A version mismatch only warns. Loading goes on and relies on each section's Try
                ' to absorb fields that moved or are missing.
                If strVersion <> strLastVersion Then
                    MessageBox.Show("Save file is outdated.  Loading what I can.  Check your options and save the data." & vbCrLf & "Check the Results tab for errors." & vbCrLf & "Consider importing your character fresh.")
                End If
                ' The second, third and fourth file lines must exist. A file with fewer lines
                ' throws here and the outer Catch reports it, so no section loads.
                parts = Split(CharSaveFile(1), ",")
                talents = Split(CharSaveFile(2), ",")
                combat = Split(CharSaveFile(3), ",")

                Try
                    Form1.CharSelect.Text = parts(0)
                    ' The save writes realm spaces as underscores to keep them out of the file
                    ' name, and they are turned back into spaces here.
                    Form1.RealmSelect.Text = Replace(parts(1), "_", " ")
                    Form1.RaceSelect.Text = parts(2)
                    Form1.ShamanLevel.Text = parts(3)
                    Form1.ZoneSelect.Text = parts(4)
                Catch
                    Form1.TextBox1.AppendText("Failed to load basic info." & vbCrLf)
                End Try

                Try
                    'Talent Options
                    Form1.Concussion.Text = talents(0)
                    Form1.CallofFlame.Text = talents(1)
                    Form1.ElementalFury.Text = talents(2)
                    ' Checkbox fields are stored as 1 or 0. Any other value, including an empty
                    ' field, unchecks the box.
                    If talents(3) = "1" Then
                        Form1.CallofThunder.Checked = True
                    Else
                        Form1.CallofThunder.Checked = False
                    End If
                    Form1.ElementalPrecision.Text = talents(4)
                    Form1.ElementalOath.Text = talents(5)
                    Form1.LightningOverload.Text = talents(6)
                    Form1.ThunderingStrikes.Text = talents(7)
                    Form1.LavaFlows.Text = talents(8)
                    Form1.Shamanism.Text = talents(9)
                    Form1.ElementalWeapons.Text = talents(10)
                    Form1.AncestralKnowledge.Text = talents(11)
                    Form1.StormEarthFire.Text = talents(12)
                    Form1.BoomingEchoes.Text = talents(13)
                    If talents(14) = "1" Then
                        Form1.FlameTongueWeapon.Checked = True
                    Else
                        Form1.FlameTongueWeapon.Checked = False
                    End If
                    If talents(15) = "1" Then
                        Form1.TotemofWrath.Checked = True
                    Else
                        Form1.TotemofWrath.Checked = False
                    End If
                    If talents(16) = "1" Then
                        Form1.WrathofAir.Checked = True
                    Else
                        Form1.WrathofAir.Checked = False
                    End If
                    If talents(17) = "1" Then
                        Form1.CurseofElements.Checked = True
                    Else
                        Form1.CurseofElements.Checked = False
                    End If
                    If talents(18) = "1" Then
                        Form1.EbonPlaguebringer.Checked = True
                    Else
                        Form1.EbonPlaguebringer.Checked = False
                    End If
                    If talents(19) = "1" Then
                        Form1.WintersChill.Checked = True
                    Else
                        Form1.WintersChill.Checked = False
                    End If
                    If talents(20) = "1" Then
                        Form1.ImpFaerieFire.Checked = True
                    Else
                        Form1.ImpFaerieFire.Checked = False
                    End If
                    If talents(21) = "1" Then
                        Form1.ImpMoonkinAura.Checked = True
                    Else
                        Form1.ImpMoonkinAura.Checked = False
                    End If
                    If talents(22) = "1" Then
                        Form1.Heroism.Checked = True
                    Else
                        Form1.Heroism.Checked = False
                    End If
                    If talents(23) = "1" Then
                        Form1.GoFTWCheckBox.Checked = True
                    Else
                        Form1.GoFTWCheckBox.Checked = False
                    End If
                    If talents(24) = "1" Then
                        Form1.GoLCheckBox.Checked = True
                    Else
                        Form1.GoLCheckBox.Checked = False
                    End If
                    If talents(25) = "1" Then
                        Form1.GoLBCheckBox.Checked = True
                    Else
                        Form1.GoLBCheckBox.Checked = False
                    End If
                    If talents(26) = "1" Then
                        Form1.GoToWCheckBox.Checked = True
                    Else
                        Form1.GoToWCheckBox.Checked = False
                    End If
                Catch
                    Form1.TextBox1.AppendText("Failed to load talent info." & vbCrLf)
                End Try

                Try
                    'Combat Options
                    Form1.CycleSelect.Text = combat(0)
                    If combat(1) = "1" Then
                        Form1.doModel.Checked = True
                    Else
                        Form1.doModel.Checked = False
                    End If
                    ' FightLength and the later fields are copied as text, with no range or number
                    ' check at this point.
                    Form1.FightLength.Text = combat(2)
                    Form1.MobLevel.Text = combat(3)
                    Form1.AddSpellDmg.Text = combat(4)
                    Form1.AddCritPerc.Text = combat(5)
                    Form1.AddCritRate.Text = combat(6)
                    Form1.AddHitRate.Text = combat(7)
                    Form1.AddHasteRate.Text = combat(8)
                    Form1.ClearcastUptime.Text = combat(10)
                    ' The four Stored values go to shared variables rather than controls, and the
                    ' save writes them back from the same variables.
                    StoredLBCast = combat(11)
                    StoredCLCast = combat(12)
                    StoredLvBCast = combat(13)
                    StoredFSGCD = combat(14)
                    Form1.DefBlueGem.Text = combat(15)
                    Form1.DefYellowGem.Text = combat(16)
                    Form1.DefRedGem.Text = combat(17)
                    Form1.DefMetaGem.Text = combat(18)
                    Form1.Latency.Text = combat(19)
                    Form1.instaLatency.Text = combat(20)
                Catch
                    Form1.TextBox1.AppendText("Failed to load combat info." & vbCrLf)
                End Try

                Try
                    ' The fifth line holds the gear set that was active at save time. A file with
                    ' only four lines leaves gear, gems and enchants empty after the clears above.
                    If UBound(CharSaveFile) >= 4 Then
                        ' Spaces are removed and the line is cut on periods into item IDs, gem
                        ' values and enchant IDs. For example,
                        ' "Raid,11,12,...,27.g0,...,g16.e0,...,e16" gives a first part whose field
                        ' 0 is the set name Raid and whose fields 1 to 17 are item IDs.
                        Dim SetSections() As String = Split(CharSaveFile(4).Replace(" ", ""), ".")

                        Dim GearIds(), GemIds(), EnchantIds() As String
                        GearIds = Split(SetSections(0), ",")
                        GemIds = Split(SetSections(1), ",")
                        EnchantIds = Split(SetSections(2), ",")

                        ' The active set is stored under its name with the line exactly as read,
                        ' spaces kept. The extra sets below are stored with spaces removed.
                        GearSetHash(GearIds(0)) = CharSaveFile(4)
                        ' The loaded set becomes the selected set name and the first entry in the
                        ' set list.
                        Form1.SetCombo.Text = GearIds(0)
                        Form1.SetCombo.Items.Add(GearIds(0))
                        ' The slot order here must match the save order exactly. GearIds(1) to
                        ' GearIds(17) follow Head through Trinket2, while the gem and enchant
                        ' parts run from index 0 to 16.
                        Form1.HeadCombo.Text = getItemNameFromId(GearIds(1))
                        ' getItemNameFromId gives an empty name for an empty ID, and
                        ' getItemfromTextbox then adds nothing. So an empty slot has no
                        ' CurrentGear entry, while its gem and enchant entries below are still
                        ' added.
                        getItemfromTextbox("Head", Form1.HeadCombo.Text)
                        Form1.NeckCombo.Text = getItemNameFromId(GearIds(2))
                        getItemfromTextbox("Neck", Form1.NeckCombo.Text)
                        Form1.ShouldersCombo.Text = getItemNameFromId(GearIds(3))
                        getItemfromTextbox("Shoulder", Form1.ShouldersCombo.Text)
                        Form1.BackCombo.Text = getItemNameFromId(GearIds(4))
                        getItemfromTextbox("Back", Form1.BackCombo.Text)
                        Form1.ChestCombo.Text = getItemNameFromId(GearIds(5))
                        getItemfromTextbox("Chest", Form1.ChestCombo.Text)
                        Form1.WristCombo.Text = getItemNameFromId(GearIds(6))
                        getItemfromTextbox("Wrist", Form1.WristCombo.Text)
                        Form1.MainHandCombo.Text = getItemNameFromId(GearIds(7))
                        getItemfromTextbox("MainHand", Form1.MainHandCombo.Text)
                        Form1.OffHandCombo.Text = getItemNameFromId(GearIds(8))
                        getItemfromTextbox("OffHand", Form1.OffHandCombo.Text)
                        Form1.RelicCombo.Text = getItemNameFromId(GearIds(9))
                        getItemfromTextbox("Relic", Form1.RelicCombo.Text)
                        Form1.HandsCombo.Text = getItemNameFromId(GearIds(10))
                        getItemfromTextbox("Hands", Form1.HandsCombo.Text)
                        Form1.WaistCombo.Text = getItemNameFromId(GearIds(11))
                        getItemfromTextbox("Waist", Form1.WaistCombo.Text)
                        Form1.LegsCombo.Text = getItemNameFromId(GearIds(12))
                        getItemfromTextbox("Legs", Form1.LegsCombo.Text)
                        Form1.FeetCombo.Text = getItemNameFromId(GearIds(13))
                        getItemfromTextbox("Feet", Form1.FeetCombo.Text)
                        Form1.Finger1Combo.Text = getItemNameFromId(GearIds(14))
                        getItemfromTextbox("Finger1", Form1.Finger1Combo.Text)
                        Form1.Finger2Combo.Text = getItemNameFromId(GearIds(15))
                        getItemfromTextbox("Finger2", Form1.Finger2Combo.Text)
                        Form1.Trinket1Combo.Text = getItemNameFromId(GearIds(16))
                        getItemfromTextbox("Trinket1", Form1.Trinket1Combo.Text)
                        Form1.Trinket2Combo.Text = getItemNameFromId(GearIds(17))
                        getItemfromTextbox("Trinket2", Form1.Trinket2Combo.Text)

                        ' Gem values are kept exactly as saved, one comma field per slot, and the
                        ' save writes them back unchanged.
                        CurrentGems.Add("Head", GemIds(0))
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

                        ' Method 1 turns each saved enchant ID into the full enchant record, so
                        ' CurrentEnchants holds records, not IDs. An empty or 0 ID becomes an
                        ' empty string.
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
                    End If
                    ' Any further lines are other saved gear sets, each in the same format with
                    ' its name as the first comma field.
                    If UBound(CharSaveFile) > 4 Then
                        Dim x As Integer = 0
                        For x = 5 To CharSaveFile.Count - 1
                            ' For "Raid,11,..." the key is Raid, and the value is the whole line
                            ' with spaces removed.
                            Dim tempparts() As String = Split(CharSaveFile(x).Replace(" ", ""), ",")
                            ' The save ends the file with an extra empty line, and this check
                            ' keeps it out of the table and the set list.
                            If CharSaveFile(x) <> "" Then
                                CharSaveFile(x) = CharSaveFile(x).Replace(" ", "")
                                GearSetHash(tempparts(0)) = CharSaveFile(x)
                                ' The table is assigned by key, so a later line with the same set
                                ' name replaces the stored value.
                                Form1.SetCombo.Items.Add(tempparts(0))
                            End If
                        Next
                    End If
                Catch
                    Form1.TextBox1.AppendText("Failed to load gear info." & vbCrLf)
                End Try
            End If
        Catch exP As Exception
            MessageBox.Show("Error loading character data." & vbCrLf & "Details in result tab.")
            Form1.TextBox1.AppendText(exP.Message & vbCrLf)
        End Try
        LoadDisable = False
    End Sub

    ''' <summary>
    ''' Writes the form's current state into Data/Characters/&lt;name&gt;-&lt;realm&gt;.char in the
    ''' line layout LoadCharacterData reads by position. Adding or moving a field here needs the
    ''' same change in the loader. An existing file for the same name and realm is replaced.
    ''' </summary>
    Public Sub SaveCharacterData()
        Dim currentSetName As String
        Dim tempString As String

        'Retrieve our base properties.
        Dim charName As String = Form1.CharSelect.Text
        Dim realmName As String = Form1.RealmSelect.Text
        ' Spaces become underscores in both the file name and the saved realm field, and the
        ' loader turns them back into spaces.
        realmName = Replace(realmName, " ", "_")
        'Check if we have a file, if we do then replace.
        Dim charSaveFile As String = "Data/Characters/" & charName & "-" & realmName & ".char"

        tempString = ""

        'Delete the existing character file.
        If File.Exists(charSaveFile) Then File.Delete(charSaveFile)

        'Set first line to be the character version
        tempString = My.Application.Info.Version.ToString
        ' The loader compares this first line with the running version and warns on any
        ' difference.
        tempString += vbCrLf

        'Set second line to be the basic information.
        tempString += charName & ","
        tempString += realmName & ","
        tempString += Form1.RaceSelect.Text & ","
        tempString += Form1.ShamanLevel.Text & ","
        tempString += Form1.ZoneSelect.Text
        tempString += vbCrLf

        'Set third line to be the talents information.
        tempString += Form1.Concussion.Text & ","
        tempString += Form1.CallofFlame.Text & ","
        tempString += Form1.ElementalFury.Text & ","
        ' Checkboxes are written as 1 or 0, in the order the loader reads them. The talent line
        ' has 27 fields in all, indexed 0 to 26.
        If Form1.CallofThunder.Checked Then
            tempString += "1" & ","
        Else
            tempString += "0" & ","
        End If
        tempString += Form1.ElementalPrecision.Text & ","
        tempString += Form1.ElementalOath.Text & ","
        tempString += Form1.LightningOverload.Text & ","
        tempString += Form1.ThunderingStrikes.Text & ","
        tempString += Form1.LavaFlows.Text & ","
        tempString += Form1.Shamanism.Text & ","
        tempString += Form1.ElementalWeapons.Text & ","
        tempString += Form1.AncestralKnowledge.Text & ","
        tempString += Form1.StormEarthFire.Text & ","
        tempString += Form1.BoomingEchoes.Text & ","

        If Form1.FlameTongueWeapon.Checked Then
            tempString += "1" & ","
        Else
            tempString += "0" & ","
        End If
        If Form1.TotemofWrath.Checked Then
            tempString += "1" & ","
        Else
            tempString += "0" & ","
        End If
        If Form1.WrathofAir.Checked Then
            tempString += "1" & ","
        Else
            tempString += "0" & ","
        End If
        If Form1.CurseofElements.Checked Then
            tempString += "1" & ","
        Else
            tempString += "0" & ","
        End If
        If Form1.EbonPlaguebringer.Checked Then
            tempString += "1" & ","
        Else
            tempString += "0" & ","
        End If
        If Form1.WintersChill.Checked Then
            tempString += "1" & ","
        Else
            tempString += "0" & ","
        End If
        If Form1.ImpFaerieFire.Checked Then
            tempString += "1" & ","
        Else
            tempString += "0" & ","
        End If
        If Form1.ImpMoonkinAura.Checked Then
            tempString += "1" & ","
        Else
            tempString += "0" & ","
        End If
        If Form1.Heroism.Checked Then
            tempString += "1" & ","
        Else
            tempString += "0" & ","
        End If
        If Form1.GoFTWCheckBox.Checked Then
            tempString += "1" & ","
        Else
            tempString += "0" & ","
        End If
        If Form1.GoLCheckBox.Checked Then
            tempString += "1" & ","
        Else
            tempString += "0" & ","
        End If
        If Form1.GoLBCheckBox.Checked Then
            tempString += "1" & ","
        Else
            tempString += "0" & ","
        End If
        If Form1.GoToWCheckBox.Checked Then
            tempString += "1" & ","
        Else
            tempString += "0"
        End If
        tempString += vbCrLf

        'Set fourth line to be the combat information.
        tempString += Form1.CycleSelect.Text & ","
        ' The combat line has 21 fields, which the loader reads as indexes 0 to 20.
        If Form1.doModel.Checked Then
            tempString += "1" & ","
        Else
            tempString += "0" & ","
        End If
        tempString += Form1.FightLength.Text & ","
        tempString += Form1.MobLevel.Text & ","
        tempString += Form1.AddSpellDmg.Text & ","
        tempString += Form1.AddCritPerc.Text & ","
        tempString += Form1.AddCritRate.Text & ","
        tempString += Form1.AddHitRate.Text & ","
        tempString += Form1.AddHasteRate.Text & ","
        ' This placeholder at index 9 keeps the later fields at the positions the loader expects.
        ' It is never read back.
        tempString += "0" & ","
        tempString += Form1.ClearcastUptime.Text & ","
        ' These come from shared variables, not controls, and are the same variables the loader
        ' fills from combat indexes 11 to 14.
        tempString += StoredLBCast & ","
        tempString += StoredCLCast & ","
        tempString += StoredLvBCast & ","
        tempString += StoredFSGCD & ","
        tempString += Form1.DefBlueGem.Text & ","
        tempString += Form1.DefYellowGem.Text & ","
        tempString += Form1.DefRedGem.Text & ","
        tempString += Form1.DefMetaGem.Text & ","
        tempString += Form1.Latency.Text & ","
        tempString += Form1.instaLatency.Text
        tempString += vbCrLf

        'Set fifth line to be the gear information
        'Set CurrentSet
        currentSetName = ""
        ' An empty set name is saved as "Default". currentSetName is kept because it is the key
        ' the gear set loop below skips. Commas and periods are taken out of the name, as the set
        ' save does, since the load splits on them.
        If Form1.SetCombo.Text = "" Then
            currentSetName += "Default"
        Else
            currentSetName += Replace(Replace(Form1.SetCombo.Text, ",", ""), ".", "")
        End If
        ' The set name becomes field 0 of the gear part, which is the key the loader uses for the
        ' set.
        tempString += currentSetName & ","

        ' Item names are turned back into IDs through AllItemsArray_Name. An empty combo gives an
        ' empty field, which the loader treats as an empty slot. The item part ends with a period
        ' instead of a comma.
        tempString += getItemIDFromName(Form1.HeadCombo.Text) & ","
        tempString += getItemIDFromName(Form1.NeckCombo.Text) & ","
        tempString += getItemIDFromName(Form1.ShouldersCombo.Text) & ","
        tempString += getItemIDFromName(Form1.BackCombo.Text) & ","
        tempString += getItemIDFromName(Form1.ChestCombo.Text) & ","
        tempString += getItemIDFromName(Form1.WristCombo.Text) & ","
        tempString += getItemIDFromName(Form1.MainHandCombo.Text) & ","
        tempString += getItemIDFromName(Form1.OffHandCombo.Text) & ","
        tempString += getItemIDFromName(Form1.RelicCombo.Text) & ","
        tempString += getItemIDFromName(Form1.HandsCombo.Text) & ","
        tempString += getItemIDFromName(Form1.WaistCombo.Text) & ","
        tempString += getItemIDFromName(Form1.LegsCombo.Text) & ","
        tempString += getItemIDFromName(Form1.FeetCombo.Text) & ","
        tempString += getItemIDFromName(Form1.Finger1Combo.Text) & ","
        tempString += getItemIDFromName(Form1.Finger2Combo.Text) & ","
        tempString += getItemIDFromName(Form1.Trinket1Combo.Text) & ","
        tempString += getItemIDFromName(Form1.Trinket2Combo.Text) & "."

        ' Gem values are written as kept in CurrentGems, so all 17 slot keys are expected to be
        ' present. The loader adds every one of them.
        tempString += CurrentGems("Head") & ","
        tempString += CurrentGems("Neck") & ","
        tempString += CurrentGems("Shoulder") & ","
        tempString += CurrentGems("Back") & ","
        tempString += CurrentGems("Chest") & ","
        tempString += CurrentGems("Wrist") & ","
        tempString += CurrentGems("MainHand") & ","
        tempString += CurrentGems("OffHand") & ","
        tempString += CurrentGems("Relic") & ","
        tempString += CurrentGems("Hands") & ","
        tempString += CurrentGems("Waist") & ","
        tempString += CurrentGems("Legs") & ","
        tempString += CurrentGems("Feet") & ","
        tempString += CurrentGems("Finger1") & ","
        tempString += CurrentGems("Finger2") & ","
        tempString += CurrentGems("Trinket1") & ","
        tempString += CurrentGems("Trinket2") & "."

        ' CurrentEnchants holds full enchant records, and method 0 keeps only the first semicolon
        ' field, the ID, which the loader turns back into a record. For a stored record beginning
        ' "15;", the value 15 is written.
        tempString += getEnchantInfo(CurrentEnchants("Head"), 0) & ","
        tempString += getEnchantInfo(CurrentEnchants("Neck"), 0) & ","
        tempString += getEnchantInfo(CurrentEnchants("Shoulder"), 0) & ","
        tempString += getEnchantInfo(CurrentEnchants("Back"), 0) & ","
        tempString += getEnchantInfo(CurrentEnchants("Chest"), 0) & ","
        tempString += getEnchantInfo(CurrentEnchants("Wrist"), 0) & ","
        tempString += getEnchantInfo(CurrentEnchants("MainHand"), 0) & ","
        tempString += getEnchantInfo(CurrentEnchants("OffHand"), 0) & ","
        tempString += getEnchantInfo(CurrentEnchants("Relic"), 0) & ","
        tempString += getEnchantInfo(CurrentEnchants("Hands"), 0) & ","
        tempString += getEnchantInfo(CurrentEnchants("Waist"), 0) & ","
        tempString += getEnchantInfo(CurrentEnchants("Legs"), 0) & ","
        tempString += getEnchantInfo(CurrentEnchants("Feet"), 0) & ","
        tempString += getEnchantInfo(CurrentEnchants("Finger1"), 0) & ","
        tempString += getEnchantInfo(CurrentEnchants("Finger2"), 0) & ","
        tempString += getEnchantInfo(CurrentEnchants("Trinket1"), 0) & ","
        tempString += getEnchantInfo(CurrentEnchants("Trinket2"), 0)
        tempString += vbCrLf

        'Set remaining lines to be gear sets.
        For Each entry As DictionaryEntry In GearSetHash
            ' The active set was already written as the fifth line, so its own entry is skipped to
            ' avoid saving it twice. Empty values are also left out.
            If entry.Key <> currentSetName Then
                If entry.Value <> "" Then
                    tempString += entry.Value & vbCrLf
                End If
            End If
        Next

        ' The writer opens in append mode, but the file was deleted above, so it ends up holding
        ' only this save. WriteLine adds one more line break after the final vbCrLf, leaving the
        ' empty last line the loader skips.
        Dim charWrite As New StreamWriter(charSaveFile, True)
        charWrite.WriteLine(tempString)
        charWrite.Close()
    End Sub

    ''' <summary>
    ''' Creates the Data and Data/Characters folders relative to the working directory, which the
    ''' save and the data loaders use. A failure is shown in a message box and not rethrown.
    ''' </summary>
    Public Sub CheckDirs()
        Try
            If Not Directory.Exists("Data") Then
                Directory.CreateDirectory("Data")
            End If
            If Not Directory.Exists("Data/Characters") Then
                Directory.CreateDirectory("Data/Characters")
            End If
        Catch exP As Exception
            MessageBox.Show("Unable to create Data directories: " & exP.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads Data/gear.data, where each semicolon-separated line has a slot code in field 0, the
    ''' item ID in field 1 and the name in field 2. Each item goes into its slot table, into both
    ''' all-item tables (by name and by ID) and into the matching Form1 combo box. getItemIDFromName
    ''' and getItemNameFromId read the two all-item tables.
    ''' </summary>
    Public Sub loadGearData()
        Try
            'Load item database.
            If File.Exists("Data/gear.data") Then
                Dim lineChecker() As String
                For Each strParts As String In File.ReadAllLines("Data/gear.data")
                    lineChecker = Split(strParts, ";")
                    ' Lines without a semicolon are skipped, so blank lines are ignored.
                    If UBound(lineChecker) > 0 Then
                        ' Several codes share a slot: 13, 17 and 21 go to main hand, 14 and 23 go
                        ' to off hand, and 5 and 20 go to chest.
                        Select Case lineChecker(0)
                            Case Is = "1"
                                HeadArray.Add(lineChecker(1), strParts)
                                AllItemsArray_Name.Add(lineChecker(2), strParts)
                                AllItemsArray_Id.Add(lineChecker(1), strParts)
                                Form1.HeadCombo.Items.Add(lineChecker(2))
                            Case Is = "2"
                                NeckArray.Add(lineChecker(1), strParts)
                                AllItemsArray_Name.Add(lineChecker(2), strParts)
                                AllItemsArray_Id.Add(lineChecker(1), strParts)
                                Form1.NeckCombo.Items.Add(lineChecker(2))
                            Case Is = "3"
                                ShoulderArray.Add(lineChecker(1), strParts)
                                AllItemsArray_Name.Add(lineChecker(2), strParts)
                                AllItemsArray_Id.Add(lineChecker(1), strParts)
                                Form1.ShouldersCombo.Items.Add(lineChecker(2))
                            Case Is = "5"
                                ChestArray.Add(lineChecker(1), strParts)
                                AllItemsArray_Name.Add(lineChecker(2), strParts)
                                AllItemsArray_Id.Add(lineChecker(1), strParts)
                                Form1.ChestCombo.Items.Add(lineChecker(2))
                            Case Is = "6"
                                WaistArray.Add(lineChecker(1), strParts)
                                AllItemsArray_Name.Add(lineChecker(2), strParts)
                                AllItemsArray_Id.Add(lineChecker(1), strParts)
                                Form1.WaistCombo.Items.Add(lineChecker(2))
                            Case Is = "7"
                                LegsArray.Add(lineChecker(1), strParts)
                                AllItemsArray_Name.Add(lineChecker(2), strParts)
                                AllItemsArray_Id.Add(lineChecker(1), strParts)
                                Form1.LegsCombo.Items.Add(lineChecker(2))
                            Case Is = "8"
                                FeetArray.Add(lineChecker(1), strParts)
                                AllItemsArray_Name.Add(lineChecker(2), strParts)
                                AllItemsArray_Id.Add(lineChecker(1), strParts)
                                Form1.FeetCombo.Items.Add(lineChecker(2))
                            Case Is = "9"
                                WristArray.Add(lineChecker(1), strParts)
                                AllItemsArray_Name.Add(lineChecker(2), strParts)
                                AllItemsArray_Id.Add(lineChecker(1), strParts)
                                Form1.WristCombo.Items.Add(lineChecker(2))
                            Case Is = "10"
                                HandsArray.Add(lineChecker(1), strParts)
                                AllItemsArray_Name.Add(lineChecker(2), strParts)
                                AllItemsArray_Id.Add(lineChecker(1), strParts)
                                Form1.HandsCombo.Items.Add(lineChecker(2))
                            Case Is = "11"
                                ' Finger and trinket items fill both combo boxes of their pair, so
                                ' the two slots can hold different picks from one list.
                                FingerArray.Add(lineChecker(1), strParts)
                                AllItemsArray_Name.Add(lineChecker(2), strParts)
                                AllItemsArray_Id.Add(lineChecker(1), strParts)
                                Form1.Finger1Combo.Items.Add(lineChecker(2))
                                Form1.Finger2Combo.Items.Add(lineChecker(2))
                            Case Is = "12"
                                TrinketArray.Add(lineChecker(1), strParts)
                                AllItemsArray_Name.Add(lineChecker(2), strParts)
                                AllItemsArray_Id.Add(lineChecker(1), strParts)
                                Form1.Trinket1Combo.Items.Add(lineChecker(2))
                                Form1.Trinket2Combo.Items.Add(lineChecker(2)) 'Now we have two trinket combos, so that's why I broke the two lines apart. We assign different trinket values!
                            Case Is = "13", "17", "21"
                                MainHandArray.Add(lineChecker(1), strParts)
                                AllItemsArray_Name.Add(lineChecker(2), strParts)
                                AllItemsArray_Id.Add(lineChecker(1), strParts)
                                Form1.MainHandCombo.Items.Add(lineChecker(2))
                            Case Is = "14", "23"
                                OffHandArray.Add(lineChecker(1), strParts)
                                AllItemsArray_Name.Add(lineChecker(2), strParts)
                                AllItemsArray_Id.Add(lineChecker(1), strParts)
                                Form1.OffHandCombo.Items.Add(lineChecker(2))
                            Case Is = "16"
                                BackArray.Add(lineChecker(1), strParts)
                                AllItemsArray_Name.Add(lineChecker(2), strParts)
                                AllItemsArray_Id.Add(lineChecker(1), strParts)
                                Form1.BackCombo.Items.Add(lineChecker(2))
                            Case Is = "20"
                                ChestArray.Add(lineChecker(1), strParts)
                                AllItemsArray_Name.Add(lineChecker(2), strParts)
                                AllItemsArray_Id.Add(lineChecker(1), strParts)
                                Form1.ChestCombo.Items.Add(lineChecker(2))
                            Case Is = "28"
                                RelicArray.Add(lineChecker(1), strParts)
                                AllItemsArray_Name.Add(lineChecker(2), strParts)
                                AllItemsArray_Id.Add(lineChecker(1), strParts)
                                Form1.RelicCombo.Items.Add(lineChecker(2))
                            ' A line with an unlisted code is logged to TextBox1 and goes into no
                            ' table.
                            Case Else
                                Form1.TextBox1.AppendText("Unknown item: " & strParts & vbCrLf)
                        End Select
                    End If
                Next
                ' Sorting runs only after every line has been read. An exception in the loop jumps
                ' to the Catch, which skips the sort as well as the rest of the file.
                Form1.sortGearDropDown()
            End If
        Catch exP As Exception
            MessageBox.Show("Error loading item: " + exP.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads Data/enchants.data into two tables, one keyed by field 0 (the enchant ID) and one by
    ''' field 1 (the name), each holding the whole line. getEnchantInfo searches the ID table to
    ''' turn a saved ID back into this record.
    ''' </summary>
    Public Sub loadEnchantData()
        Try

            'Load enchant database.
            If File.Exists("Data/enchants.data") Then
                For Each strParts As String In File.ReadAllLines("Data/enchants.data")
                    Dim lineChecker() As String = Split(strParts, ";")
                    If UBound(lineChecker) > 0 Then
                        EnchantHash_Id.Add(lineChecker(0), strParts)
                        EnchantHash_Name.Add(lineChecker(1), strParts)
                    End If
                Next
            End If

        Catch exP As Exception
            MessageBox.Show("Error loading enchant: " + exP.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads Data/gem.data into tables keyed by field 0 (the ID) and field 1 (the name). It also
    ''' lists each gem name in the default gem combos according to the code in field 2.
    ''' </summary>
    Public Sub loadGemData()
        Try

            'Add available gems to the list.
            If File.Exists("Data/gem.data") Then
                For Each strParts As String In File.ReadAllLines("Data/gem.data")
                    Dim lineChecker() As String = Split(strParts, ";")
                    If UBound(lineChecker) > 0 Then
                        GemHash_Id.Add(lineChecker(0), strParts)
                        GemHash_Name.Add(lineChecker(1), strParts)

                        'Set listboxes
                        If lineChecker(2) = "0" Or lineChecker(2) = "3" Or lineChecker(2) = "5" Then
                            Form1.DefRedGem.Items.Add(lineChecker(1))
                        End If
                        If lineChecker(2) = "1" Or lineChecker(2) = "3" Or lineChecker(2) = "4" Then
                            Form1.DefBlueGem.Items.Add(lineChecker(1))
                        End If
                        If lineChecker(2) = "2" Or lineChecker(2) = "4" Or lineChecker(2) = "5" Then
                            Form1.DefYellowGem.Items.Add(lineChecker(1))
                        End If
                        If lineChecker(2) = "6" Then
                            Form1.DefMetaGem.Items.Add(lineChecker(1))
                        End If
                    End If
                Next
            End If
        Catch exP As Exception
            MessageBox.Show("Error loading gem: " + exP.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads Data/socketbonus.data into one table keyed by field 0 and another keyed by field 2,
    ''' each holding the whole line.
    ''' </summary>
    Public Sub loadSocketBonusData()
        Try
            'Load socket bonus database.
            If File.Exists("Data/socketbonus.data") Then
                For Each strParts As String In File.ReadAllLines("Data/socketbonus.data")
                    Dim lineChecker() As String = Split(strParts, ";")
                    If UBound(lineChecker) > 0 Then
                        SocketBonus_Id.Add(lineChecker(0), strParts)
                        ' Field 2 can repeat across lines, and only the first line with a given
                        ' value is kept in the name table.
                        If Not SocketBonus_Name.ContainsKey(lineChecker(2)) Then
                            SocketBonus_Name.Add(lineChecker(2), strParts)
                        End If
                    End If
                Next
            End If
        Catch exP As Exception
            MessageBox.Show("Error loading socket bonus: " + exP.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the trimmed ID (field 1) of the gear record stored under the given name in
    ''' AllItemsArray_Name, or an empty string for an empty name. The parameter is untyped, so calls
    ''' on it are late-bound. The save passes combo box text here.
    ''' </summary>
    Public Function getItemIDFromName(ByVal itemname)
        Dim returnId As String = ""
        Dim itemChecker() As String
        Dim storedItem As String
        If itemname <> "" Then
            storedItem = AllItemsArray_Name(itemname)
            If storedItem <> "" Then
                itemChecker = Split(storedItem, ";")
                If itemChecker(1) <> "" Then
                    returnId = Trim(itemChecker(1))
                End If
            End If
        End If
        Return returnId
    End Function
    ''' <summary>
    ''' Works in reverse of getItemIDFromName. It looks up the record by ID in AllItemsArray_Id and
    ''' returns field 2, the trimmed name, or an empty string for an empty ID.
    ''' </summary>
    Public Function getItemNameFromId(ByVal itemid)
        Dim returnName As String = ""
        Dim itemChecker() As String
        Dim storedItem As String
        If itemid <> "" Then
            storedItem = AllItemsArray_Id(itemid)
            If storedItem <> "" Then
                itemChecker = Split(storedItem, ";")
                If itemChecker(2) <> "" Then
                    returnName = Trim(itemChecker(2))
                End If
            End If
        End If
        Return returnName
    End Function
    ''' <summary>
    ''' Converts between enchant IDs and full enchant records. Method 0 takes a record and returns
    ''' its first field. Method 1 takes an ID, scans EnchantHash_Id for the record whose first field
    ''' matches, and returns that whole line trimmed. Any other method value gives an empty string.
    ''' For example, with a record "15;Name;...", method 1 given "15" returns the record, and method
    ''' 0 given the record returns "15".
    ''' </summary>
    Public Function getEnchantInfo(ByVal value, ByVal method)
        Dim returnItem As String = ""
        Dim checker() As String
        Dim prechecker() As String
        Dim itm As DictionaryEntry

        ' This one value is returned unchanged for either method, before any lookup or splitting.
        If value = "1230012" Then Return "1230012"

        ' An empty or 0 value means no enchant and gives an empty string. So the loader stores an
        ' empty record for such a slot, and the save writes an empty field for it.
        If (value = "" Or value = "0") Then Return returnItem
        Select Case method
            Case Is = 0
                checker = Split(value, ";")
                returnItem = Trim(checker(0))
            Case Is = 1
                'Search Enchant Hash based on ID
                For Each itm In EnchantHash_Id
                    prechecker = Split(itm.Value, ";")
                    If prechecker(0) = value Then
                        returnItem = Trim(itm.Value)
                        Exit For
                    End If
                Next
        End Select

        Return returnItem
    End Function

    ''' <summary>
    ''' Adds the record for an item name to CurrentGear under the slot key, and adds nothing when
    ''' either argument is empty. The slot keys match those the loader uses for CurrentGems and
    ''' CurrentEnchants.
    ''' </summary>
    Public Sub getItemfromTextbox(ByVal slot, ByVal itemname)
        If slot <> "" And itemname <> "" Then
            Variables.CurrentGear.Add(slot, Variables.AllItemsArray_Name(itemname))
        End If
    End Sub

    ''' <summary>
    ''' Empties the item, enchant and gem lookup tables and every slot table, so the data loaders
    ''' can fill them again. It leaves the socket bonus tables and the Form1 combo box lists
    ''' untouched.
    ''' </summary>
    Public Sub clearItemArrays()
        AllItemsArray_Id.Clear()
        AllItemsArray_Name.Clear()
        EnchantHash_Id.Clear()
        EnchantHash_Name.Clear()
        GemHash_Id.Clear()
        GemHash_Name.Clear()
        HeadArray.Clear()
        NeckArray.Clear()
        ShoulderArray.Clear()
        ChestArray.Clear()
        WaistArray.Clear()
        LegsArray.Clear()
        FeetArray.Clear()
        WristArray.Clear()
        HandsArray.Clear()
        FingerArray.Clear()
        TrinketArray.Clear()
        BackArray.Clear()
        MainHandArray.Clear()
        OffHandArray.Clear()
        RelicArray.Clear()
    End Sub

End Module
