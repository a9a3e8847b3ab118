''' <summary>
''' One test for each job of the program, driven through Form1 as a user drives it.
''' </summary>
Public Class JobTests

    ''' <summary>
    ''' Clicks Fire with any dialogs handled, then blocks until the BGWork background worker
    ''' finishes. Assertions after it therefore see the finished results, not a run still in
    ''' progress.
    ''' </summary>
    Private Sub fire(ByVal form As Form1)
        WithDialogs(Sub()
                        form.FireButton.PerformClick()
                        WaitFor(form.BGWork)
                    End Sub)
    End Sub

    <Fact>
    Public Sub StartLoadsTheDataAndSetsTheZone()
        ' StartForm returns a form with the data files already loaded, so each check here is on
        ' state built at start-up, before any user input.
        Dim form As Form1 = StartForm()
        ' The zone box defaults to "US". The saved character line in SaveCharacterWritesItsFile
        ' ends with the same value.
        Assert.Equal("US", form.ZoneSelect.Text)
        Assert.Contains("Valorous Earthshatter Helm", form.HeadCombo.Items.Cast(Of String))
        Assert.Contains("Signet of the Malevolent", form.Finger2Combo.Items.Cast(Of String))
        Assert.Contains("Chaotic Skyflare Diamond", form.DefMetaGem.Items.Cast(Of String))
        Assert.Contains("Reckless Ametrine", form.DefRedGem.Items.Cast(Of String))
        ' The waist buckle's ID is loaded into the enchant table by ID. The waist test later
        ' stores this same value as the waist enchant.
        Assert.True(EnchantHash_Id.Contains("1230012"))
        Assert.True(SocketBonus_Id.Contains("3602"))
        ' Start-up leaves the character folder in place. SaveCharacterWritesItsFile and
        ' LoadCharacterFillsTheForm write to it and read from it.
        Assert.True(Directory.Exists("Data/Characters"))
    End Sub

    <Fact>
    Public Sub FireWithTheModelShowsTotalsRangesAndDifferences()
        Dim form As Form1 = StartForm()
        EnterStats(form)
        fire(form)
        ' With doModel left checked, Fire runs the model. Its report has both per-spell damage
        ' lines and total lines, and TextBox1 collects all of them.
        Assert.Contains("Total damage done: ", form.TextBox1.Text)
        Assert.Contains("Lightning Bolt damage done: ", form.TextBox1.Text)
        Assert.Contains("Lightning Bolt Damage: ", form.TextBox1.Text)
        Assert.Contains("Lava Burst Damage: ", form.TextBox1.Text)
        Dim firstDps As Integer = CInt(form.DPSforCycle.Text)
        Assert.True(firstDps > 0)
        Assert.EndsWith("%", form.EffectiveHitRate.Text)
        ' The first run has no earlier DPS to compare with, so the difference box stays empty.
        Assert.Equal("", form.DiffDPSText.Text)

        ' Raising spell power and firing again must give more DPS. DiffDPSText then holds the new
        ' DPS minus the previous one. For example, 3000 then 3150 shows 150.
        form.SpellPower.Text = "600"
        fire(form)
        Assert.True(CInt(form.DPSforCycle.Text) > firstDps)
        Assert.Equal(CInt(form.DPSforCycle.Text) - firstDps, CInt(form.DiffDPSText.Text))
    End Sub

    <Fact>
    Public Sub FireWithTheSimulationLogsEveryCast()
        Dim form As Form1 = StartForm()
        EnterStats(form)
        form.TextBox1.Clear()
        ' Unchecking doModel makes Fire run the cast-by-cast simulation instead of the model.
        ' TextBox1 is cleared first, so Lines(0) is the simulation's first log line.
        form.doModel.Checked = False
        ' Every bolt crits, and a third of them overload: the crit rate still counts casts only.
        form.LightningOverload.Text = "3"
        form.CritPercent.Text = "100"
        fire(form)
        Assert.Contains("Lighting Overload: ", form.TextBox1.Text)
        ' Overloads add extra hits but do not add casts. So at 100% crit, the effective crit rate
        ' shown still cannot go above 100%.
        Assert.True(CDec(form.EffectiveCritRate.Text.TrimEnd("%"c)) <= 100)
        Assert.Contains("Lightning Bolt: ", form.TextBox1.Text)
        Assert.Contains("Total Spells: ", form.TextBox1.Text)
        ' Each log line starts with the cast time in brackets, padded with spaces and given to
        ' three decimals, for example "[  12.345] Lightning Bolt: ". The first cast of this cycle
        ' is a Lightning Bolt.
        Assert.Matches("^\[ *\d+\.\d{3}\] Lightning Bolt: ", form.TextBox1.Lines(0))
        Assert.True(CDec(form.DPSforCycle.Text) > 0)
        Assert.EndsWith("%", form.EffectiveCritRate.Text)
        ' A simulation run leaves the ten-figure button disabled. Only a finished model run turns
        ' it on, as TenFiguresGiveTheGainOfEachStat shows.
        Assert.False(form.TenBoxUpdate.Enabled)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheResults()
        Dim form As Form1 = StartForm()
        EnterStats(form)
        fire(form)
        Assert.NotEqual("", form.TextBox1.Text)
        ' Clear empties the report box. The run before it makes sure there was text to clear.
        form.ClearButton.PerformClick()
        Assert.Equal("", form.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub TenFiguresGiveTheGainOfEachStat()
        Dim form As Form1 = StartForm()
        EnterStats(form)
        WithDialogs(Sub()
                        form.FireButton.PerformClick()
                        ' No baseline until the model run is done.
                        Assert.False(form.TenBoxUpdate.Enabled)
                        WaitFor(form.BGWork)
                    End Sub)
        ' Once the model run is done, the button is enabled, and its run uses that run as the
        ' baseline.
        Assert.True(form.TenBoxUpdate.Enabled)
        ' Level 85 makes the ten-figure run fail. The worker reports the failure in TextBox1 and
        ' leaves TenSPBox empty.
        form.ShamanLevel.Text = "85"
        WithDialogs(Sub()
                        form.TenBoxUpdate.PerformClick()
                        WaitFor(form.TenBoxWorker)
                    End Sub)
        Assert.Contains("There was an error in the operation:", form.TextBox1.Text)
        Assert.Equal("", form.TenSPBox.Text)

        ' Back at level 80 the same run succeeds. Extra spell power must raise DPS. Crit, hit and
        ' haste may add nothing, so those only need to be zero or more. The button is enabled
        ' again afterwards.
        form.ShamanLevel.Text = "80"
        WithDialogs(Sub()
                        form.TenBoxUpdate.PerformClick()
                        WaitFor(form.TenBoxWorker)
                    End Sub)
        Assert.True(CInt(form.TenSPBox.Text) > 0)
        Assert.True(CInt(form.TenCritBox.Text) >= 0)
        Assert.True(CInt(form.TenHitBox.Text) >= 0)
        Assert.True(CInt(form.TenHasteBox.Text) >= 0)
        Assert.True(form.TenBoxUpdate.Enabled)
    End Sub

    <Fact>
    Public Sub PickingGearRebuildsTheRatingsAndRunsTheModel()
        Dim form As Form1 = StartForm()
        EnterStats(form)
        ' Pick chooses the item the way a user would. Choosing it resets the slot's gems to
        ' "0;0;0", rebuilds the rating boxes from gear, and reruns the model.
        Pick(form.HeadCombo, "Valorous Earthshatter Helm")
        Assert.Equal("0;0;0", CurrentGems("Head"))
        Assert.Equal("81", form.SpellPower.Text)
        ' The helm has sockets, so its gem button is shown. The amulet below has none, so its gem
        ' button is hidden.
        Assert.True(form.HeadGemButt.Visible)
        Assert.True(CInt(form.DPSforCycle.Text) > 0)

        Pick(form.NeckCombo, "Thunderstorm Amulet")
        ' The amulet adds 40 spell power to the helm's 81, giving 121. It also adds 25 haste
        ' rating; the helm gives none.
        Assert.Equal("121", form.SpellPower.Text)
        Assert.Equal("25", form.HasteRating.Text)
        Assert.False(form.NeckGemButt.Visible)
    End Sub

    <Fact>
    Public Sub BuffsAndTalentsAdjustSpellPowerAndCrit()
        Dim form As Form1 = StartForm()
        EnterStats(form)
        Pick(form.HeadCombo, "Valorous Earthshatter Helm")
        ' Totem of Wrath adds 280 spell power on top of the helm's 81, giving 361. It also shows 3
        ' in the extra-crit label.
        form.TotemofWrath.Checked = True
        Assert.Equal("361", form.SpellPower.Text)
        Assert.Equal("3", form.AddCritLabel.Text)
        ' A non-numeric extra spell damage entry is ignored, so spell power stays 361. An entry of
        ' 50 is added, giving 411.
        form.AddSpellDmg.Text = "-"
        Assert.Equal("361", form.SpellPower.Text)
        form.AddSpellDmg.Text = "50"
        Assert.Equal("411", form.SpellPower.Text)
        form.EbonPlaguebringer.Checked = True
        ' Ebon Plaguebringer and Curse of the Elements cannot both be on. Checking the curse
        ' unchecks the talent.
        form.CurseofElements.Checked = True
        Assert.False(form.EbonPlaguebringer.Checked)
        ' The glyph box stores 0.1 in StoredGoLvBCheck, not a Boolean.
        form.GoLCheckBox.Checked = True
        Assert.Equal(0.1D, StoredGoLvBCheck)

        ' Without a level the Glyph of Totem of Wrath box changes nothing, even with no spell power.
        form.ShamanLevel.Text = ""
        ' With spell power also blank, the checks show that the glyph box neither fills in a value
        ' nor fails.
        form.SpellPower.Text = ""
        form.GoToWCheckBox.Checked = True
        Assert.Equal("", form.SpellPower.Text)
    End Sub

    <Fact>
    Public Sub GearSetsAreSavedLoadedAndDeleted()
        Dim form As Form1 = StartForm()
        EnterStats(form)
        Pick(form.HeadCombo, "Valorous Earthshatter Helm")
        ' The gems and enchant are set straight in the shared tables, so the saved set carries
        ' values that Pick would have reset to zero.
        CurrentGems("Head") = "41285;40119;0"
        CurrentEnchants("Head") = getEnchantInfo("3820", 1)
        form.SetCombo.Text = "Raid.1"
        WithDialogs(Sub() form.SetSaveButton.PerformClick())
        ' Messages holds the texts of the message boxes shown while dialogs were handled.
        Assert.Contains("Set saved", Messages)

        Pick(form.HeadCombo, "Crown of Hidden Storms")
        ' Loading a set name that was never saved leaves the current gear as it is and does not
        ' leave loading disabled.
        form.SetCombo.Text = "Never saved"
        WithDialogs(Sub() form.SetLoadButton.PerformClick())
        Assert.Equal("Crown of Hidden Storms", form.HeadCombo.Text)
        Assert.Equal(AllItemsArray_Name("Crown of Hidden Storms"), CurrentGear("Head"))
        Assert.False(LoadDisable)

        ' The set saved as "Raid.1" is loaded through the first entry in the list, not through the
        ' name typed earlier. LoadCharacterFillsTheForm shows the key stored as "Raid1".
        form.SetCombo.Text = CStr(form.SetCombo.Items(0))
        WithDialogs(Sub() form.SetLoadButton.PerformClick())
        Assert.Equal("Valorous Earthshatter Helm", form.HeadCombo.Text)
        Assert.Equal("41285;40119;0", CurrentGems("Head"))
        Assert.StartsWith("3820;", CStr(CurrentEnchants("Head")))
        ' 81 from the helm, 7 from its socket bonus and 30 from its enchant.
        Assert.Equal("118", form.SpellPower.Text)
        Assert.True(CInt(form.DPSforCycle.Text) > 0)

        ' Deleting the only set empties both the set table and the list box.
        WithDialogs(Sub() form.SetDeleteButton.PerformClick())
        Assert.Equal(0, GearSetHash.Count)
        Assert.Equal(0, form.SetCombo.Items.Count)
    End Sub

    <Fact>
    Public Sub SaveCharacterWritesItsFile()
        Dim form As Form1 = StartForm()
        WithDialogs(Sub() form.SaveCharacterDataToolStripMenuItem.PerformClick())
        ' Saving with no character name is refused with a single message and writes nothing.
        Assert.Equal({"No character selected."}, Messages.ToArray())

        EnterStats(form)
        Pick(form.HeadCombo, "Valorous Earthshatter Helm")
        form.CharSelect.Text = "Thrallson"
        form.RealmSelect.Text = "Earthen Ring"
        WithDialogs(Sub() form.SaveCharacterDataToolStripMenuItem.PerformClick())
        Assert.Contains("Character Saved.", Messages)
        ' The file name is the character name, a hyphen, and the realm with its spaces turned into
        ' underscores.
        Dim lines() As String = File.ReadAllLines("Data/Characters/Thrallson-Earthen_Ring.char")
        ' The file's first line is the program version. The second line is name, realm, race,
        ' level and zone, where race, level and zone come from EnterStats and start-up.
        Assert.Equal(Global.Elemental.My.Application.Info.Version.ToString, lines(0))
        Assert.Equal("Thrallson,Earthen_Ring,Draenei,80,US", lines(1))
        ' The fifth line holds the current gear as a set named Default. Its first field after the
        ' name is the helm's ID, 40516.
        Assert.StartsWith("Default,40516,", lines(4))
    End Sub

    <Fact>
    Public Sub LoadCharacterFillsTheForm()
        Dim form As Form1 = StartForm()
        EnterStats(form)
        Pick(form.HeadCombo, "Valorous Earthshatter Helm")
        CurrentGems("Head") = "41285;40119;0"
        form.CharSelect.Text = "Thrallson"
        form.RealmSelect.Text = "Earthen Ring"
        form.Concussion.Text = "5"
        form.SetCombo.Text = "Raid.1"
        WithDialogs(Sub() form.SaveCharacterDataToolStripMenuItem.PerformClick())

        ' The form is changed after the save, so each assertion after loading proves the value
        ' came from the file.
        Pick(form.HeadCombo, "Crown of Hidden Storms")
        form.RealmSelect.Text = ""
        form.Concussion.Text = "0"
        form.ShamanLevel.Text = "75"
        Dim file As String = Path.GetFullPath("Data/Characters/Thrallson-Earthen_Ring.char")
        ' The second handler answers the LoadChar open-file dialog with the saved file.
        WithDialogs(Sub() form.LoadSavedDataToolStripMenuItem.PerformClick(), Sub(dialog) ChooseFile(form.LoadChar, file))
        Assert.Equal("Earthen Ring", form.RealmSelect.Text)
        Assert.Equal("80", form.ShamanLevel.Text)
        Assert.Equal("5", form.Concussion.Text)
        Assert.Equal("Valorous Earthshatter Helm", form.HeadCombo.Text)
        Assert.Equal("41285;40119;0", CurrentGems("Head"))
        Assert.True(GearSetHash.Contains("Raid1"))
        ' The helm's 81 plus the 7 socket bonus its two saved gems earn gives 88. No head enchant
        ' was saved here.
        Assert.Equal("88", form.SpellPower.Text)
    End Sub

    <Fact>
    Public Sub ArmoryImportFillsTheCharacter()
        Dim form As Form1 = StartForm()
        form.CharSelect.Text = "Thrallson"
        form.RealmSelect.Text = "Moonglade"
        WithDialogs(Sub()
                        ' The import runs on ArmoryWorker. The test waits for it before checking
                        ' the talents, gear and gems it filled in.
                        form.ImportButton.PerformClick()
                        WaitFor(form.ArmoryWorker)
                    End Sub)
        Assert.Contains("Import complete.", Messages)
        Assert.Equal("80", form.ShamanLevel.Text)
        Assert.Equal("Draenei", form.RaceSelect.Text)
        Assert.Equal("5", form.Concussion.Text)
        Assert.Equal("3", form.ElementalWeapons.Text)
        Assert.True(form.CallofThunder.Checked)
        Assert.True(form.GoLCheckBox.Checked)
        Assert.False(form.GoFTWCheckBox.Checked)
        Assert.Equal("Valorous Earthshatter Helm", form.HeadCombo.Text)
        Assert.Equal("Totem of Hex", form.RelicCombo.Text)
        Assert.True(form.HeadGemButt.Visible)
        Assert.False(form.BackGemButt.Visible)
        Assert.Equal("41285;40119;0", CurrentGems("Head"))
        ' The off-hand enchant is stored as a full record. Its first field is the enchant ID.
        Assert.Equal("1128", getEnchantInfo(CurrentEnchants("OffHand"), 0))
        ' Flametongue Weapon with 3 points of Elemental Weapons, and the Totem of Wrath glyph.
        Assert.Equal(CStr(SPFromGear + 274 + 84), form.SpellPower.Text)
        Assert.True(SPFromGear > 1000)
    End Sub

    <Fact>
    Public Sub ImportGearAddsItemsFromTheItemDatabase()
        Dim form As Form1 = StartForm()
        Dim dialog As Form = Nothing
        WithDialogs(Sub()
                        form.GearToolStripMenuItem1.PerformClick()
                        ' By the time the menu click returns, the importer dialog has closed and
                        ' been disposed.
                        Assert.True(dialog.IsDisposed)
                    End Sub,
                    Sub(importer)
                        dialog = importer
                        ' IDs are separated by semicolons. 12345 is not found, so it is skipped
                        ' while the other two are imported.
                        CType(importer, ItemImporter_Gear).ItemTextBox.Text = "40398;12345;40516"
                        CType(importer, ItemImporter_Gear).GearImportButton.PerformClick()
                    End Sub)
        Assert.Contains("Process complete.", Messages)
        Assert.Contains("Leggings of Mortal Arrogance", form.LegsCombo.Items.Cast(Of String))
        ' The new item goes both into the loaded lists and into gear.data. Its socket bonus goes
        ' into the socket bonus table and socketbonus.data.
        Assert.Contains("40398;Leggings of Mortal Arrogance;1094;0;2;4;;3877;58;63;89;0;51;0", File.ReadAllText("Data/gear.data"))
        Assert.Equal("3877;40398;+5 SP;5;0;0;0;0;0;0", SocketBonus_Id("3877"))
        Assert.Contains("3877;40398;+5 SP;", File.ReadAllText("Data/socketbonus.data"))
        Assert.False(AllItemsArray_Id.Contains("12345"))

        EnterStats(form)
        Pick(form.LegsCombo, "Leggings of Mortal Arrogance")
        ' The leggings alone give 89 spell power. With their sockets empty, the +5 SP bonus is not
        ' earned.
        Assert.Equal("89", form.SpellPower.Text)
    End Sub

    <Fact>
    Public Sub ImportGemsAddsThemToTheDefaultGemLists()
        Dim form As Form1 = StartForm()
        WithDialogs(Sub() form.GemToolStripMenuItem1.PerformClick(),
                    Sub(importer)
                        ' The gem text is a color name followed by gem IDs. A Topaz lands in both
                        ' the red and the yellow default gem lists.
                        CType(importer, ItemImporter_Gem).GemTextBox.Text = "Topaz;40051;40113"
                        CType(importer, ItemImporter_Gem).GemImportButton.PerformClick()
                    End Sub)
        Assert.Contains("Process complete.", Messages)
        Assert.Contains("Reckless Monarch Topaz", form.DefRedGem.Items.Cast(Of String))
        Assert.Contains("Reckless Monarch Topaz", form.DefYellowGem.Items.Cast(Of String))
        Assert.Equal("40051;Reckless Monarch Topaz;5;12;0;0;10;0;0;0;0", GemHash_Id("40051"))
        Assert.Contains("40051;Reckless Monarch Topaz;5;", File.ReadAllText("Data/gem.data"))

        WithDialogs(Sub() form.GemToolStripMenuItem1.PerformClick(),
                    Sub(importer)
                        ' Importing with an empty text box only reports it. The test then closes
                        ' the importer itself.
                        CType(importer, ItemImporter_Gem).GemImportButton.PerformClick()
                        importer.Close()
                    End Sub)
        Assert.Contains("Selection box empty.", Messages)
    End Sub

    <Fact>
    Public Sub GearEditorSavesAndDeletes()
        Dim form As Form1 = StartForm()
        WithDialogs(Sub() form.GearToolStripMenuItem2.PerformClick(),
                    Sub(editor)
                        Dim gear As ItemEditor_Gear = CType(editor, ItemEditor_Gear)
                        gear.ItemComboBox.SelectedItem = "Thunderstorm Amulet"
                        ' Choosing an item fills the editor's boxes from its record. The amulet's
                        ' 40 spell power here matches the 121 total in
                        ' PickingGearRebuildsTheRatingsAndRunsTheModel.
                        Assert.Equal("40", gear.SpDmgTextBox.Text)
                        gear.SpDmgTextBox.Text = "99"
                        gear.GearEditSaveButton.PerformClick()
                        gear.ItemComboBox.SelectedItem = "Chain of Latent Energies"
                        gear.GearEditDeleteButton.PerformClick()
                        gear.Close()
                    End Sub)
        Assert.Equal({"Item saved", "Item deleted"}, Messages.ToArray())
        Dim data As String = File.ReadAllText("Data/gear.data")
        ' Empty socket boxes are written as empty fields.
        Assert.Contains("2;40064;Thunderstorm Amulet;0;0;;;;;24;30;99;0;0;25;0;0", data)
        ' 39472 is the ID of Chain of Latent Energies, so the delete removed its whole record from
        ' the file.
        Assert.DoesNotContain("39472", data)
    End Sub

    <Fact>
    Public Sub GemEditorSavesAndDeletes()
        Dim form As Form1 = StartForm()
        WithDialogs(Sub() form.GemsToolStripMenuItem.PerformClick(),
                    Sub(editor)
                        Dim gems As ItemEditor_Gems = CType(editor, ItemEditor_Gems)
                        gems.GemComboBox.SelectedItem = "Runed Cardinal Ruby"
                        ' Choosing a gem fills its color and stats into the editor. The save then
                        ' writes 24 spell power into the ruby's record.
                        Assert.Equal("Red", gems.ColorCombo.Text)
                        gems.SpDmgTextBox.Text = "24"
                        gems.GemEditSaveButton.PerformClick()
                        gems.GemComboBox.SelectedItem = "Runed Scarlet Ruby"
                        gems.GemEditDeleteButton.PerformClick()
                        gems.Close()
                    End Sub)
        Assert.Equal({"Gem saved", "Gem deleted"}, Messages.ToArray())
        Dim data As String = File.ReadAllText("Data/gem.data")
        Assert.Contains("40113;Runed Cardinal Ruby;0;24;0;0;0;0;0;0;0", data)
        ' 39998 belongs to the deleted Runed Scarlet Ruby, so none of its record is left in the
        ' file.
        Assert.DoesNotContain("39998", data)
    End Sub

    <Fact>
    Public Sub EnchantEditorSavesAndDeletes()
        Dim form As Form1 = StartForm()
        WithDialogs(Sub() form.EnchantsToolStripMenuItem.PerformClick(),
                    Sub(editor)
                        Dim enchants As ItemEditor_Enchants = CType(editor, ItemEditor_Enchants)
                        enchants.EnchantComboBox.SelectedItem = "Superior Spellpower ; (Wrist)"
                        ' Enchant list entries read "name ; (slot)", and choosing one fills the
                        ' slot box from its record.
                        Assert.Equal("Wrist", enchants.SlotTextBox.Text)
                        enchants.SpDmgTextBox.Text = "31"
                        enchants.EnchEditSaveButton.PerformClick()
                        ' The list is cleared after a save, while the ID box keeps 2332.
                        enchants.EnchEditDeleteButton.PerformClick()
                        enchants.EnchantComboBox.SelectedItem = "Greater Speed ; (Back)"
                        enchants.NameTextBox.Text = "Greater Intellect"
                        enchants.EnchEditSaveButton.PerformClick()
                        enchants.EnchantComboBox.SelectedItem = "Icewalker ; (Feet)"
                        enchants.EnchEditDeleteButton.PerformClick()
                        enchants.Close()
                    End Sub)
        ' Five button clicks give only three messages, with the error in the middle. Renaming
        ' Greater Speed is not stored: it keeps its name under ID 3831, both in the table and in
        ' the file. The delete of 2332 right after a save leaves it in place.
        Assert.Equal(3, Messages.Count)
        Assert.Equal({"Enchant saved", "Enchant deleted"}, {Messages(0), Messages(2)})
        Assert.StartsWith("Error while saving:", Messages(1))
        Assert.Equal("Greater Speed", Split(EnchantHash_Name("Greater Speed"), ";")(1))
        Assert.True(EnchantHash_Id.Contains("2332"))
        Dim data As String = File.ReadAllText("Data/enchants.data")
        Assert.Contains("3831;Greater Speed;16;", data)
        ' The save after the failed delete still kept 31 as the spell power of 2332.
        Assert.Contains("2332;Superior Spellpower;9;31;0;0;0;0;0", data)
        ' 3826 is Icewalker's ID, so its record is gone from the file.
        Assert.DoesNotContain("3826", data)
    End Sub

    <Fact>
    Public Sub SocketBonusEditorSavesAndDeletes()
        Dim form As Form1 = StartForm()
        ' The gown that +6 Crit was first seen on is gone from the items, as after a gear delete;
        ' a second +6 Crit bonus stands in the ID table alone, as a repeated label loads.
        AllItemsArray_Name.Remove("Gown of the Spell-Weaver")
        ' Removing the gown by name and by ID means nothing is found for the bonus's first-seen
        ' item, so the editor shows "Unknown".
        AllItemsArray_Id.Remove("40526")
        SocketBonus_Id("3313") = "3313;40526;+6 Crit;0;6;0;0;0;0;0"
        WithDialogs(Sub() form.SocketBonusToolStripMenuItem.PerformClick(),
                    Sub(editor)
                        Dim bonuses As ItemEditor_Sockets = CType(editor, ItemEditor_Sockets)
                        bonuses.SocketCombo.SelectedItem = "+7 SP"
                        ' First Seen is the name of the item whose ID is stored in the bonus
                        ' record, here the helm 40516.
                        Assert.Equal("Valorous Earthshatter Helm", bonuses.FirstSeenTextBox.Text)
                        Assert.Equal("7", bonuses.AmountCombo.Text)
                        bonuses.AmountCombo.Text = "9"
                        bonuses.SocketSave.PerformClick()
                        bonuses.SocketCombo.SelectedItem = "+6 Crit"
                        Assert.Equal("Unknown", bonuses.FirstSeenTextBox.Text)
                        bonuses.AmountCombo.Text = "8"
                        bonuses.SocketSave.PerformClick()
                        bonuses.SocketCombo.SelectedItem = "+6 Hit"
                        bonuses.SocketDelete.PerformClick()
                        bonuses.Close()
                    End Sub)
        Assert.Equal({"Bonus saved", "Bonus saved", "Socket Bonus deleted"}, Messages.ToArray())
        Dim data As String = File.ReadAllText("Data/socketbonus.data")
        ' Saving a new amount rewrites both the stat field and the label, so "+7 SP" under 3602
        ' becomes "+9 SP".
        Assert.Contains("3602;40516;+9 SP;9;0;0;0;0;0;0", data)
        Assert.Contains("3312;40526;+8 Crit;0;8;0;0;0;0;0", data)
        ' Saving the "+6 Crit" label changed only 3312. The second +6 Crit record under 3313 is
        ' written back unchanged.
        Assert.Contains("3313;40526;+6 Crit;", data)
        ' 2872 is the ID of the deleted +6 Hit bonus.
        Assert.DoesNotContain("2872", data)
    End Sub

    <Fact>
    Public Sub ComparisonGivesEachCandidatesDpsDifference()
        Dim form As Form1 = StartForm()
        EnterStats(form)
        Pick(form.NeckCombo, "Thunderstorm Amulet")
        Dim baseline As Integer = CInt(form.DPSforCycle.Text)
        Dim rows As New List(Of Object())
        WithDialogs(Sub() form.ComparisonToolStripMenuItem.PerformClick(),
                    Sub(comparison)
                        Dim compare As ItemComparison = CType(comparison, ItemComparison)
                        compare.SlotCombo.Text = "Neck"
                        ' With the amulet worn, the only other neck candidate in the data is Chain
                        ' of Latent Energies. Each grid row holds a candidate and its DPS
                        ' difference.
                        compare.StartButton.PerformClick()
                        For Each row As DataGridViewRow In compare.DGV.Rows
                            If Not row.IsNewRow Then rows.Add(row.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value).ToArray())
                        Next
                        compare.Close()
                    End Sub)
        Assert.Equal(1, rows.Count)
        Assert.Equal("Chain of Latent Energies", rows(0)(0))
        ' Comparing does not change the worn item.
        Assert.Equal("Thunderstorm Amulet", form.NeckCombo.Text)
        Pick(form.NeckCombo, "Chain of Latent Energies")
        Assert.NotEqual(baseline, CInt(form.DPSforCycle.Text))
        ' The grid's figure equals the DPS after really wearing the candidate minus the baseline.
        ' For example, 3100 against 3000 shows 100.
        Assert.Equal(CInt(form.DPSforCycle.Text) - baseline, CInt(rows(0)(1)))
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        Dim form As Form1 = StartForm()
        Dim shown As String = ""
        WithDialogs(Sub() form.AboutToolStripMenuItem.PerformClick(),
                    Sub(about)
                        shown = CType(about, AboutBox1).VersionLabel.Text
                        CType(about, AboutBox1).OKButton.PerformClick()
                    End Sub)
        ' The version label shows "Version " followed by the program's version, the same value
        ' written as the first line of a character file.
        Assert.Equal("Version " & Global.Elemental.My.Application.Info.Version.ToString, shown)
    End Sub

    <Fact>
    Public Sub GemButtonKeepsTheChosenGems()
        Dim form As Form1 = StartForm()
        EnterStats(form)
        Pick(form.HeadCombo, "Valorous Earthshatter Helm")
        Dim critBefore As Decimal = CDec(form.CritPercent.Text)
        WithDialogs(Sub() form.HeadGemButt.PerformClick(),
                    Sub(selector)
                        Dim gems As GemSelector = CType(selector, GemSelector)
                        ' The helm has two sockets, so the selector hides the third gem box.
                        Assert.False(gems.Gem3Combo.Visible)
                        gems.Gem1Combo.SelectedItem = "Chaotic Skyflare Diamond"
                        gems.Gem2Combo.SelectedItem = "Solid Majestic Zircon"
                        gems.GemSaveButton.PerformClick()
                    End Sub)
        ' Gems are stored as three IDs separated by semicolons, with 0 for an empty or missing
        ' socket.
        Assert.Equal("41285;40119;0", CurrentGems("Head"))
        ' 81 from the helm and 7 from the socket bonus that both fitting gems earn.
        Assert.Equal("88", form.SpellPower.Text)
        Assert.True(CDec(form.CritPercent.Text) > critBefore)
    End Sub

    <Fact>
    Public Sub EnchantButtonKeepsTheChosenEnchant()
        Dim form As Form1 = StartForm()
        EnterStats(form)
        ' With no head item, the enchant button only shows a message and opens no selector.
        WithDialogs(Sub() form.HeadEnchButt.PerformClick())
        Assert.Equal({"No item selected."}, Messages.ToArray())

        Pick(form.HeadCombo, "Valorous Earthshatter Helm")
        Dim offered As New List(Of String)
        WithDialogs(Sub() form.HeadEnchButt.PerformClick(),
                    Sub(selector)
                        Dim enchant As EnchantSelector = CType(selector, EnchantSelector)
                        offered.AddRange(enchant.EnchantCombo.Items.Cast(Of String))
                        enchant.EnchantCombo.SelectedItem = "Arcanum of Burning Mysteries"
                        enchant.EnchSaveButton.PerformClick()
                    End Sub)
        ' Only head enchants are offered, plus "None". The sort puts "None" first and the rest in
        ' alphabetical order, so the check does not depend on list order.
        Assert.Equal({"None", "Arcanum of Burning Mysteries", "Arcanum of Dominance"}, offered.OrderBy(Function(n) n <> "None").ThenBy(Function(n) n).ToArray())
        ' The stored enchant is the full record of 3820. The helm's 81 plus its 30 gives 111.
        Assert.Equal(getEnchantInfo("3820", 1), CurrentEnchants("Head"))
        Assert.Equal("111", form.SpellPower.Text)
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        Dim form As Form1 = StartForm()
        form.ExitToolStripMenuItem.PerformClick()
        ' DoEvents lets the exit request be processed before the form is checked.
        Application.DoEvents()
        Assert.True(form.IsDisposed Or Not form.Visible)
    End Sub
End Class
