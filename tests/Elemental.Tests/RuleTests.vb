''' <summary>
''' The rules, branches and error paths that the jobs rest on.
''' </summary>
Public Class RuleTests

    <Fact>
    Public Sub GearTotalsCountGemsEnchantsAndOnlyEarnedSocketBonuses()
        ' Only start-up data is needed here. The gear tables are filled by hand and totalled with
        ' processGearInfo.
        StartForm()
        ' Meta and blue sockets: a red gem in the blue socket earns no bonus.
        CurrentGear("Head") = AllItemsArray_Id("40516")
        ' Gems are listed in socket order. 40113 is the Runed Cardinal Ruby, which gives 23 spell
        ' power.
        CurrentGems("Head") = "41285;40113;0"
        ' A purple gem fits the red socket and earns the +4 Int bonus; empty stat fields count 0.
        CurrentGear("Neck") = "2;39472;Chain of Latent Energies;0;0;2;0;0;2900;20;;;;;"
        CurrentGems("Neck") = "40133;0;0"
        ' The waist buckle is not an enchant record and adds nothing.
        CurrentGear("Waist") = AllItemsArray_Id("39735")
        ' The buckle ID has the waist socket offered, as WaistBuckleAddsASocketToTheWaist shows,
        ' but it counts as no enchant.
        CurrentEnchants("Waist") = "1230012"
        CurrentGear("Wrist") = AllItemsArray_Id("39732")
        CurrentEnchants("Wrist") = getEnchantInfo("2332", 1)
        processGearInfo()
        ' The 23 from the ruby is counted, and the helm's +7 socket bonus is not.
        Assert.Equal(81 + 23 + 12 + 52 + 39 + 30, SPFromGear)
        Assert.Equal(47 + 21 + 28 + 25, CritFromGear)
        Assert.Equal(51 + 20 + 4 + 33 + 24, IntFromGear)
        Assert.Equal(0, HitFromGear)

        ' Swapping the ruby for blue gem 40119 fills the blue socket correctly. The +7 bonus is
        ' earned, and the ruby's 23 is gone.
        CurrentGems("Head") = "41285;40119;0"
        processGearInfo()
        Assert.Equal(81 + 7 + 12 + 52 + 39 + 30, SPFromGear)
    End Sub

    <Fact>
    Public Sub ArmoryImportOfAnUnknownCharacterReportsTheError()
        Dim form As Form1 = StartForm()
        form.CharSelect.Text = "Nobody"
        form.RealmSelect.Text = "Moonglade"
        WithDialogs(Sub()
                        form.ImportButton.PerformClick()
                        WaitFor(form.ArmoryWorker)
                    End Sub)
        ' An unknown character gives an error message, with the reason written into TextBox1.
        Assert.Contains("There was an error importing Armory data.", Messages)
        Assert.Contains("Character Nobody of Moonglade not found on the Armory.", form.TextBox1.Text)
        ' A failed import leaves the gear table empty.
        Assert.Equal(0, CurrentGear.Count)
    End Sub

    <Fact>
    Public Sub WaistBuckleAddsASocketToTheWaist()
        Dim form As Form1 = StartForm()
        EnterStats(form)
        Pick(form.WaistCombo, "Belt of False Dignity")
        ' The belt has no sockets of its own, so its gem button starts hidden.
        Assert.False(form.WaistGemButt.Visible)
        WithDialogs(Sub() form.WaistEnchButt.PerformClick(),
                    Sub(selector)
                        CType(selector, EnchantSelector).EnchantCombo.SelectedItem = "Eternal Belt Buckle"
                        CType(selector, EnchantSelector).EnchSaveButton.PerformClick()
                    End Sub)
        Assert.Equal("1230012", CurrentEnchants("Waist"))
        Assert.True(form.WaistGemButt.Visible)

        Dim visible() As Boolean = {}
        WithDialogs(Sub() form.WaistGemButt.PerformClick(),
                    Sub(selector)
                        Dim gems As GemSelector = CType(selector, GemSelector)
                        visible = {gems.Gem1Combo.Visible, gems.Gem2Combo.Visible, gems.Gem3Combo.Visible}
                        gems.Gem1Combo.SelectedItem = "Runed Cardinal Ruby"
                        gems.GemSaveButton.PerformClick()
                    End Sub)
        ' The buckle adds exactly one socket, so only the first gem box is shown.
        Assert.Equal({True, False, False}, visible)
        Assert.Equal("40113;0;0", CurrentGems("Waist"))
        ' The belt's 52 plus the ruby's 23. One gem in the buckle socket earns no socket bonus.
        Assert.Equal(CStr(52 + 23), form.SpellPower.Text)

        ' Another slot's enchant leaves the buckle's socket offered.
        Pick(form.HeadCombo, "Valorous Earthshatter Helm")
        WithDialogs(Sub() form.HeadEnchButt.PerformClick())
        Assert.True(form.WaistGemButt.Visible)
    End Sub

    <Fact>
    Public Sub UpgradesOnlyListsOnlyGains()
        Dim form As Form1 = StartForm()
        EnterStats(form)
        Pick(form.Trinket1Combo, "Mark of the War Prisoner")
        Dim rows As New List(Of String)
        WithDialogs(Sub() form.ComparisonToolStripMenuItem.PerformClick(),
                    Sub(comparison)
                        Dim compare As ItemComparison = CType(comparison, ItemComparison)
                        compare.SlotCombo.Text = "Trinket1"
                        compare.UpgradeOnly.Checked = True
                        compare.StartButton.PerformClick()
                        For Each row As DataGridViewRow In compare.DGV.Rows
                            If Not row.IsNewRow Then rows.Add(CStr(row.Cells(0).Value) & "=" & CStr(row.Cells(1).Value))
                        Next
                        compare.Close()
                    End Sub)
        ' Only 85 spell power beats the 73 worn; 71 spell power or 66 haste rating do not.
        Assert.Equal(1, rows.Count)
        Assert.StartsWith("Illustration of the Dragon Soul=", rows(0))
        Assert.True(CInt(Split(rows(0), "=")(1)) > 0)
        ' The comparison leaves the worn trinket unchanged.
        Assert.Equal(AllItemsArray_Name("Mark of the War Prisoner"), CurrentGear("Trinket1"))
    End Sub

    <Fact>
    Public Sub FireRefusesMissingStatsAndLavaBurstBelowLevel75()
        Dim form As Form1 = StartForm()
        ' With nothing entered, Fire stops at the stat check. Only that one message appears.
        WithDialogs(Sub() form.FireButton.PerformClick())
        Assert.Equal({"Enter some stats."}, Messages.ToArray())

        EnterStats(form)
        form.ShamanLevel.Text = "74"
        form.CycleSelect.Text = "LB/LvB"
        Messages.Clear()
        WithDialogs(Sub() form.FireButton.PerformClick())
        ' Lava Burst needs level 75. At 74 with a cycle that contains it, Fire refuses before
        ' starting BGWork or writing any report.
        Assert.Equal({"Lava Burst is not valid for sub-level 75.  Adjust your level or cycle."}, Messages.ToArray())
        Assert.False(form.BGWork.IsBusy)
        Assert.Equal("", form.TextBox1.Text)

        form.ShamanLevel.Text = "eighty"
        Messages.Clear()
        WithDialogs(Sub() form.FireButton.PerformClick())
        ' A level that is not a number is refused with the level-70 message, again without
        ' starting the worker.
        Assert.Equal({"This program only models level 70 and up.  Adjust your level."}, Messages.ToArray())
        Assert.False(form.BGWork.IsBusy)
    End Sub

    <Fact>
    Public Sub ConcussionRaisesFlameShockTicks()
        StartForm()
        ' TalentsHash("Concuss") is a multiplier: 1.05 means 5 percent more Flame Shock damage
        ' over time.
        TalentsHash("Concuss") = 1.05D
        ' 1374 over six ticks is 229, and 5% of it 11; no spell power and no crit chance.
        Assert.Equal(240, CInt(doFlameShockDoTModel(1374, 0, 1D)))
        ' A crit chance of zero removes crits from the simulation version too, so its first
        ' element matches the model's 240.
        StoredCritPerc = 0
        Assert.Equal("240", doFlameShockDoT(1374, 0, 0, 1D)(0))
    End Sub

    <Fact>
    Public Sub ModelCastsTheSpellsOfTheCycle()
        Dim form As Form1 = StartForm()
        EnterStats(form)
        ' This cycle also casts Flame Shock. The report gets both its direct and its
        ' damage-over-time lines, along with Chain Lightning and Lava Burst.
        form.CycleSelect.Text = "LB/CL/LvB"
        WithDialogs(Sub()
                        form.FireButton.PerformClick()
                        WaitFor(form.BGWork)
                    End Sub)
        Assert.Contains("Chain Lightning damage done: ", form.TextBox1.Text)
        Assert.Contains("Lava Burst damage done: ", form.TextBox1.Text)
        Assert.Contains("Flame Shock damage done: ", form.TextBox1.Text)
        Assert.Contains("Flame Shock DoT damage done: ", form.TextBox1.Text)
    End Sub
End Class
