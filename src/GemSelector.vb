''' <summary>
''' Lets the user pick gems for one gear slot's sockets. Shown turns gemwindow into the slot key,
''' marks sockets from item fields 5 to 7 (plus one for the waist buckle), fills each box with
''' "None" and every GemHash_Name key, and selects the stored gems that GemHash_Id knows. Save turns
''' names into ids, "0" for none, stores them in CurrentGems, then calls processGearInfo and
''' Form1.updateRatings so the totals follow. gemwindow must be set before the form is shown.
''' </summary>
Public Class GemSelector

    ' The name of the Gem button that opened the dialog, such as "HeadGemButt".
    Public gemwindow As String = ""
    Dim slot As String = ""
    Dim hasSocket(2) As Boolean

    Private Sub GemSelector_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' "OffhandGemButt" gives "Offhand", but the gear key is "OffHand".
        slot = Replace(Replace(gemwindow, "GemButt", ""), "Offhand", "OffHand")
        Dim item() As String = Split(CurrentGear(slot), ";")
        Dim gems() As String = Split(CurrentGems(slot), ";")
        Dim boxes() As ComboBox = {Gem1Combo, Gem2Combo, Gem3Combo}
        ' The waist buckle adds a socket in the first field the item leaves empty.
        Dim extraSocket As Boolean = (slot = "Waist" And CurrentEnchants("Waist") = "1230012")
        For i As Integer = 0 To 2
            ' An item with under eight fields, or a field of "0", has no socket.
            hasSocket(i) = UBound(item) >= 7 AndAlso item(5 + i) <> "" AndAlso item(5 + i) <> "0"
            If Not hasSocket(i) And extraSocket Then
                hasSocket(i) = True
                extraSocket = False
            End If
            boxes(i).Visible = hasSocket(i)
            boxes(i).Items.Add("None")
            For Each gem As DictionaryEntry In GemHash_Name
                boxes(i).Items.Add(gem.Key)
            Next
            boxes(i).Text = "None"
            If i <= UBound(gems) AndAlso GemHash_Id.Contains(gems(i)) Then boxes(i).Text = Split(GemHash_Id(gems(i)), ";")(1)
        Next
    End Sub

    Private Sub GemSaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GemSaveButton.Click
        Dim boxes() As ComboBox = {Gem1Combo, Gem2Combo, Gem3Combo}
        Dim ids(2) As String
        For i As Integer = 0 To 2
            ids(i) = "0"
            If hasSocket(i) And GemHash_Name.Contains(boxes(i).Text) Then ids(i) = Split(GemHash_Name(boxes(i).Text), ";")(0)
        Next
        CurrentGems(slot) = Join(ids, ";")
        processGearInfo()
        Form1.updateRatings()
        Me.Close()
    End Sub

    Private Sub GemCloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GemCloseButton.Click
        Me.Close()
    End Sub
End Class
