Public Class EnchantSelector

    ' The name of the Ench button that opened the dialog, such as "HeadEnchButt".
    Public enchantWindow As String = ""
    Dim slot As String = ""

    Private Sub EnchantSelector_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        slot = Replace(enchantWindow, "EnchButt", "")
        ' Only enchants whose slot code is the slot code of the equipped item are offered.
        Dim slotCode As String = Split(CurrentGear(slot), ";")(0)
        EnchantCombo.Items.Add("None")
        For Each enchant As DictionaryEntry In EnchantHash_Name
            If Split(enchant.Value, ";")(2) = slotCode Then EnchantCombo.Items.Add(enchant.Key)
        Next
        Dim current() As String = Split(EnchantHash_Id(getEnchantInfo(CurrentEnchants(slot), 0)), ";")
        If UBound(current) > 0 Then EnchantCombo.Text = current(1) Else EnchantCombo.Text = "None"
    End Sub

    Private Sub EnchSaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnchSaveButton.Click
        CurrentEnchants(slot) = ""
        If EnchantHash_Name.Contains(EnchantCombo.Text) Then
            CurrentEnchants(slot) = getEnchantInfo(Split(EnchantHash_Name(EnchantCombo.Text), ";")(0), 1)
        End If
        processGearInfo()
        Form1.updateRatings()
        Me.Close()
    End Sub

    Private Sub EnchCloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnchCloseButton.Click
        Me.Close()
    End Sub
End Class
