' Edits socket bonus records held in two shared lookups, one keyed by bonus text and one by bonus
' id, and rewrites Data/socketbonus.data from the id lookup after each save or delete. Each record
' is a semicolon-separated line: bonus id, first-seen item id, bonus text such as "+8 SP", then
' seven amounts for SP, Crit, Hit, Haste, Int, Stam and MP5. Selecting a bonus splits its record
' into the form fields. Saving rebuilds the record from those fields, turning the item name back
' into an id and the chosen type into a single amount column. processComboBox clears the form and
' refills the list after each change.
Imports System.IO

Public Class ItemEditor_Sockets

    ''' <summary>
    ''' Fills the list from the lookups once the form is first displayed.
    ''' </summary>
    Private Sub ItemEditor_Sockets_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        processComboBox()
    End Sub

    Private Sub SocketCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SocketCombo.SelectedIndexChanged
        ' The name lookup is keyed by the bonus text shown in the combo, so the selected text is
        ' the key.
        If SocketBonus_Name.Item(SocketCombo.Text) <> "" Then
            Dim splitArray As String() = Split(SocketBonus_Name.Item(SocketCombo.Text), ";")

            ' Clearing first means a record whose seven amounts are all "0" leaves the amount and
            ' type empty instead of keeping the previous selection's values.
            AmountCombo.Text = ""
            TypeCombo.Text = ""

            IDTextBox.Text = splitArray(0)
            ' getBonusType also sets AmountCombo.Text as a side effect.
            TypeCombo.Text = getBonusType(splitArray)
            ' Field 1 holds the item id, which is shown as an item name or as "Unknown".
            FirstSeenTextBox.Text = getItemName(splitArray(1))
        End If
    End Sub

    ' Save the new bonus and write all bonuses to the data file
    Private Sub SocketSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SocketSave.Click
        ' An empty amount is still accepted, giving bonus text such as "+ SP".
        If TypeCombo.Text = "" Or SocketCombo.Text = "" Then Exit Sub

        Try
            Dim tmpData As String = ""
            ' Amount 8 with type Hit gives "+8 Hit", which becomes the record's key in
            ' SocketBonus_Name.
            Dim SocketBonus As String = "+" & AmountCombo.Text & " " & TypeCombo.Text
            Dim SocketFile As StreamWriter

            tmpData = tmpData & IDTextBox.Text & ";"
            tmpData = tmpData & getItemId(FirstSeenTextBox.Text) & ";"
            tmpData = tmpData & SocketBonus & ";"
            ' getBonusValues supplies seven columns, so the record has the ten fields whose
            ' indices getBonusType reads.
            tmpData = tmpData & getBonusValues()

            ' Remove the item with the old value
            SocketBonus_Name.Remove(SocketCombo.Text)

            ' Add the value in the correct value
            If Not SocketBonus_Name.ContainsKey(SocketBonus) Then SocketBonus_Name.Item(SocketBonus) = tmpData
            ' If another record already uses the same bonus text, the name lookup keeps that
            ' record while the id lookup still takes the new one.
            SocketBonus_Id.Item(IDTextBox.Text) = tmpData

            ' False overwrites the file, so its whole content is regenerated from SocketBonus_Id
            ' in that lookup's enumeration order.
            SocketFile = New StreamWriter("Data/socketbonus.data", False)
            For Each Entry As Object In SocketBonus_Id
                ' Entry is typed as Object, so .value is resolved late, at run time.
                If Entry.value <> "" Then
                    SocketFile.WriteLine(Entry.value)
                End If
            Next
            SocketFile.Close()

            processComboBox()
            MessageBox.Show("Bonus saved")

        Catch Ex As Exception
            MessageBox.Show("Error while saving:" & vbNewLine & Ex.Message)
        End Try
    End Sub

    ' Remove the selected socket bonus and write the remaining ones to the data file
    Private Sub SocketDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SocketDelete.Click
        Try
            Dim SocketFile As StreamWriter

            ' The two lookups use different keys, so the bonus text and the id field are each
            ' needed to remove the record from both.
            SocketBonus_Name.Remove(SocketCombo.Text)
            SocketBonus_Id.Remove(IDTextBox.Text)

            SocketFile = New StreamWriter("Data/socketbonus.data", False)
            ' This pass writes every value from SocketBonus_Id, as the save does, including empty
            ' ones.
            For Each Entry As Object In SocketBonus_Id
                SocketFile.WriteLine(Entry.value)
            Next
            SocketFile.Close()

            processComboBox()
            MessageBox.Show("Socket Bonus deleted")

        Catch Ex As Exception
            MessageBox.Show("Error while deleting:" & vbNewLine & Ex.Message)
        End Try
    End Sub

    Private Sub SocketClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SocketClose.Click
        Me.Close()
    End Sub


    ' Fill the items in the Combobox
    Private Sub processComboBox()
        SocketCombo.Text = ""
        TypeCombo.Text = ""
        AmountCombo.Text = ""
        FirstSeenTextBox.Text = ""
        IDTextBox.Text = ""
        SocketCombo.Items.Clear()

        For Each DictionaryEntry As DictionaryEntry In SocketBonus_Name
            Dim splitArray As String() = Split(DictionaryEntry.Value, ";")

            ' "+ Other" records stay stored and written to the file but are not offered for
            ' selection.
            If splitArray(2) <> "+ Other" Then
                SocketCombo.Items.Add(splitArray(2))
            End If
        Next

        ' Sorting is by text, so "+12 SP" comes before "+8 SP".
        SocketCombo.Sorted = True
    End Sub

    ' Find out which is the socket bonus
    Private Function getBonusType(ByVal socket As String()) As String
        Dim type As String = ""

        ' The first column that is not the string "0" wins, checked in the order SP to MP5; for
        ' fields "7;3;0;12;…", Crit with amount 12 is chosen.
        If socket(3) <> "0" Then
            AmountCombo.Text = socket(3)
            type = "SP"
        ElseIf socket(4) <> "0" Then
            AmountCombo.Text = socket(4)
            type = "Crit"
        ElseIf socket(5) <> "0" Then
            AmountCombo.Text = socket(5)
            type = "Hit"
        ElseIf socket(6) <> "0" Then
            AmountCombo.Text = socket(6)
            type = "Haste"
        ElseIf socket(7) <> "0" Then
            AmountCombo.Text = socket(7)
            type = "Int"
        ElseIf socket(8) <> "0" Then
            AmountCombo.Text = socket(8)
            type = "Stam"
        ElseIf socket(9) <> "0" Then
            AmountCombo.Text = socket(9)
            type = "MP5"
        End If

        Return type
    End Function

    ''' <summary>
    ''' Returns field 2 of the item's record as its name, or "Unknown", which getItemId later falls
    ''' back on.
    ''' </summary>
    Private Function getItemName(ByVal id)
        Dim name As String = ""

        If AllItemsArray_Id.Contains(id) Then
            Dim splitArray As String() = Split(AllItemsArray_Id.Item(id), ";")
            name = splitArray(2)
            Return name
        Else
            Return "Unknown"
        End If
    End Function

    ''' <summary>
    ''' Reverses getItemName by reading field 1 of the item record found by name; returns an empty
    ''' string when neither lookup matches.
    ''' </summary>
    Private Function getItemId(ByVal name)
        Dim id As String = ""
        If AllItemsArray_Name.Contains(name) Then
            Dim splitArray As String() = Split(AllItemsArray_Name.Item(name), ";")
            id = splitArray(1)
        ElseIf SocketBonus_Id.Contains(IDTextBox.Text) Then
            ' An item missing from AllItemsArray_Name, shown as "Unknown", keeps the id the record has.
            id = Split(SocketBonus_Id.Item(IDTextBox.Text), ";")(1)
        End If
        Return id
    End Function

    ''' <summary>
    ''' Only the selected type's column gets the amount. "Other" or any unlisted type leaves all
    ''' seven columns at "0". For example, Haste with 10 gives "0;0;0;10;0;0;0".
    ''' </summary>
    Private Function getBonusValues() As String
        Dim tmpValue As String = ""
        Dim data As String = "0"
        Dim crit As String = "0"
        Dim hit As String = "0"
        Dim haste As String = "0"
        Dim intell As String = "0"
        Dim stam As String = "0"
        Dim mp5 As String = "0"

        If TypeCombo.Text = "SP" Then
            data = AmountCombo.Text
        ElseIf TypeCombo.Text = "Crit" Then
            crit = AmountCombo.Text
        ElseIf TypeCombo.Text = "Hit" Then
            hit = AmountCombo.Text
        ElseIf TypeCombo.Text = "Haste" Then
            haste = AmountCombo.Text
        ElseIf TypeCombo.Text = "Int" Then
            intell = AmountCombo.Text
        ElseIf TypeCombo.Text = "Stam" Then
            stam = AmountCombo.Text
        ElseIf TypeCombo.Text = "MP5" Then
            mp5 = AmountCombo.Text
        End If

        tmpValue = data & ";" & crit & ";" & hit & ";" & haste & ";" & intell & ";" & stam & ";" & mp5

        Return tmpValue
    End Function

    Private Sub TypeCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TypeCombo.SelectedIndexChanged
        ' Disabling does not clear the amount text, which still goes into the bonus text when
        ' saving.
        If TypeCombo.Text = "Other" Then
            AmountCombo.Enabled = False
        Else
            AmountCombo.Enabled = True
        End If
    End Sub
End Class
