' Menu and slot-button handlers for the main form, each opening a modal dialog owned by this form
' and disposing it once the dialog closes. The comparison entry is gated by checkValues. It then
' runs preRunTasks and stores the first field of each default gem's GemHash_Name entry in
' Variables before the comparison dialog opens. Gem and enchant slot buttons pass their own
' control name to the selector dialog. The enchant path also requires the slot to hold gear, and
' afterwards refreshes whether the waist gem button is visible.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Menu Codes"

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Closing the form first lets its closing handlers run, and Application.Exit then ends the
        ' message loop for any other open forms.
        Me.Close()
        Application.Exit()
    End Sub

    Private Sub GearToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GearToolStripMenuItem1.Click
        Dim GearImport As New ItemImporter_Gear
        GearImport.ShowDialog(Me)
        GearImport.Dispose()
    End Sub

    Private Sub GemToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GemToolStripMenuItem1.Click
        Dim GemImport As New ItemImporter_Gem
        GemImport.ShowDialog(Me)
        GemImport.Dispose()
    End Sub

    Private Sub EnchantToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim EnchantImport As New ItemImporter_Gear
        EnchantImport.ShowDialog(Me)
    End Sub

    Private Sub GearToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GearToolStripMenuItem2.Click
        Dim GearEditor As New ItemEditor_Gear
        GearEditor.ShowDialog(Me)
        GearEditor.Dispose()
    End Sub

    Private Sub GemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GemsToolStripMenuItem.Click
        Dim GemEditor As New ItemEditor_Gems
        GemEditor.ShowDialog(Me)
        GemEditor.Dispose()
    End Sub

    Private Sub EnchantsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnchantsToolStripMenuItem.Click
        Dim EnchantEditor As New ItemEditor_Enchants
        EnchantEditor.ShowDialog(Me)
        EnchantEditor.Dispose()
    End Sub

    Private Sub SocketBonusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SocketBonusToolStripMenuItem.Click
        Dim SocketBonusEdit As New ItemEditor_Sockets
        SocketBonusEdit.ShowDialog(Me)
        SocketBonusEdit.Dispose()
    End Sub

    Private Sub ComparisonToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComparisonToolStripMenuItem.Click
        ' When checkValues returns False nothing else happens: no tasks run and no dialog opens.
        Dim CheckOK As Boolean = checkValues()

        If CheckOK = True Then

            ' TenBoxUpdate is disabled before preRunTasks runs, and nothing in this handler
            ' enables it again.
            TenBoxUpdate.Enabled = False
            preRunTasks()

            Dim StoreBlueGem As String()
            ' Each default gem's combo text is looked up in GemHash_Name and only the part before
            ' the first ';' is kept; an entry "40123;Red;..." stores "40123".
            StoreBlueGem = Split(Variables.GemHash_Name(DefBlueGem.Text), ";")
            Variables.StoredDefBlueGem = StoreBlueGem(0)
            Dim StoreRedGem As String()
            StoreRedGem = Split(Variables.GemHash_Name(DefRedGem.Text), ";")
            Variables.StoredDefRedGem = StoreRedGem(0)
            Dim StoreYellowGem As String()
            StoreYellowGem = Split(Variables.GemHash_Name(DefYellowGem.Text), ";")
            Variables.StoredDefYellowGem = StoreYellowGem(0)
            Dim StoreMetaGem As String()
            StoreMetaGem = Split(Variables.GemHash_Name(DefMetaGem.Text), ";")
            Variables.StoredDefMetaGem = StoreMetaGem(0)

            ' All four stored default gems are set before this dialog is shown.
            Dim ItemCompare As New ItemComparison
            ItemCompare.ShowDialog(Me)
            ItemCompare.Dispose()
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

        Dim aboutBox As New AboutBox1

        aboutBox.ShowDialog(Me)
        aboutBox.Dispose()

    End Sub

    Private Sub GemButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeadGemButt.Click, NeckGemButt.Click, ShoulderGemButt.Click, BackGemButt.Click, ChestGemButt.Click, WristGemButt.Click, MainHandGemButt.Click, OffhandGemButt.Click, RelicGemButt.Click, HandsGemButt.Click, WaistGemButt.Click, LegsGemButt.Click, FeetGemButt.Click, Finger1GemButt.Click, Finger2GemButt.Click, Trinket1GemButt.Click, Trinket2GemButt.Click
        ' The name is read late-bound from sender, so any handled button passes its full control
        ' name, such as "HeadGemButt", unchanged to the selector.
        Dim ButtonName As String = sender.name.ToString
        Dim GemWindow As New GemSelector
        GemWindow.gemwindow = ButtonName
        GemWindow.ShowDialog(Me)
        GemWindow.Dispose()
    End Sub

    Private Sub EnchantButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeadEnchButt.Click, ShoulderEnchButt.Click, BackEnchButt.Click, ChestEnchButt.Click, WristEnchButt.Click, MainHandEnchButt.Click, OffHandEnchButt.Click, HandsEnchButt.Click, LegsEnchButt.Click, FeetEnchButt.Click, WaistEnchButt.Click
        Dim SlotName As String
        Dim ButtonName As String = sender.name.ToString
        ' Stripping "EnchButt" turns the button name into the slot key, so "WaistEnchButt" becomes
        ' "Waist" for the CurrentGear lookup.
        SlotName = Replace(ButtonName, "EnchButt", "")
        ' An empty gear entry means the slot has no item, so the user gets an error instead of the
        ' enchant dialog.
        If Variables.CurrentGear(SlotName) <> "" Then
            Dim EnchantWindow As New EnchantSelector
            EnchantWindow.enchantWindow = ButtonName
            EnchantWindow.ShowDialog(Me)
            EnchantWindow.Dispose()

            ' The waist gem button is rechecked after every enchant dialog closes, not just the
            ' waist one, so it reflects what was picked in the dialog. With enchant "1230012" on
            ' Waist, the button shows, whatever the item's socket fields hold.
            If Variables.CurrentEnchants("Waist") = "1230012" Then
                WaistGemButt.Show()
            Else
                Dim WaistGearString As String() = Split(Variables.CurrentGear("Waist"), ";")

                ' An empty waist entry splits into a single element with UBound 0, and in that
                ' case the button's current visibility is left unchanged.
                If UBound(WaistGearString) > 0 Then
                    ' The button shows when at least one of fields 5 to 7 is not "0" and at least
                    ' one is not empty. Fields "0", "", "2" show it, while "0", "0", "0" or "",
                    ' "", "" hide it.
                    If (WaistGearString(5) <> "0" Or WaistGearString(6) <> "0" Or WaistGearString(7) <> "0") And (WaistGearString(5) <> "" Or WaistGearString(6) <> "" Or WaistGearString(7) <> "") Then
                        WaistGemButt.Show()
                    Else
                        WaistGemButt.Hide()
                    End If
                End If

            End If
        Else
            ' The enchant dialog is never opened for an empty slot.
            MessageBox.Show("No item selected.", "No item", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

#End Region

End Class
