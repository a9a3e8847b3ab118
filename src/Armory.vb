Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.Xml

Public Module Armory

    ''' <summary>
    ''' Rebuilds the five gear totals from every equipped item, its gems, its enchant and, when
    ''' every socket holds a gem of a fitting colour, its socket bonus.
    ''' </summary>
    Public Sub processGearInfo()
        ' Totals are zeroed first because every call re-adds all equipped gear; without this a
        ' second call would double every stat.
        SPFromGear = 0
        HitFromGear = 0
        CritFromGear = 0
        HasteFromGear = 0
        IntFromGear = 0
        For Each slot As DictionaryEntry In CurrentGear
            Dim item() As String = Split(slot.Value, ";")
            ' Records with fewer than 15 fields, such as an empty slot's "", add nothing, not even
            ' their gems or enchant.
            If UBound(item) >= 14 Then
                ' Item fields: 9 intellect, 11 spell power, 12 hit, 13 crit, 14 haste.
                addStats(item, 11, 12, 13, 14, 9)

                ' Up to three gem ids joined by ";" in socket order, as parseGear and set loading
                ' store them.
                Dim gems() As String = Split(CurrentGems(slot.Key), ";")
                Dim bonusEarned As Boolean = True
                For i As Integer = 0 To 2
                    ' {""} stands for an empty socket: its UBound of 0 fails the colour check
                    ' below.
                    Dim gem() As String = {""}
                    ' "" and "0" both mean no gem. A gem's stats count even when the item has no
                    ' socket at that position.
                    If i <= UBound(gems) AndAlso gems(i) <> "" AndAlso gems(i) <> "0" Then
                        gem = Split(GemHash_Id(gems(i)), ";")
                        ' Gem, enchant and socket bonus fields: 3 SP, 4 crit, 5 hit, 6 haste, 7 int.
                        If UBound(gem) >= 7 Then addStats(gem, 3, 5, 4, 6, 7)
                    End If
                    ' Item fields 5 to 7 hold the socket colours, and "" or "0" means no socket,
                    ' which never costs the bonus. Example: sockets 2 and 8 holding colour-3 gems
                    ' keep bonusEarned True, while an empty blue socket clears it.
                    If item(5 + i) <> "" And item(5 + i) <> "0" Then
                        If UBound(gem) < 2 OrElse Not gemFitsSocket(gem(2), item(5 + i)) Then bonusEarned = False
                    End If
                Next

                Dim enchant() As String = Split(CurrentEnchants(slot.Key), ";")
                If UBound(enchant) >= 7 Then addStats(enchant, 3, 5, 4, 6, 7)

                ' Field 8 is the socket bonus id; "" or "0" means the item has none.
                If bonusEarned And item(8) <> "" And item(8) <> "0" Then
                    Dim bonus() As String = Split(SocketBonus_Id(item(8)), ";")
                    If UBound(bonus) >= 7 Then addStats(bonus, 3, 5, 4, 6, 7)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Field indexes differ between item records and gem, enchant or bonus records, so callers pass
    ''' them in.
    ''' </summary>
    Private Sub addStats(ByVal fields() As String, ByVal sp As Integer, ByVal hit As Integer, ByVal crit As Integer, ByVal haste As Integer, ByVal intel As Integer)
        ' Val reads an empty field as 0.
        SPFromGear += Val(fields(sp))
        HitFromGear += Val(fields(hit))
        CritFromGear += Val(fields(crit))
        HasteFromGear += Val(fields(haste))
        IntFromGear += Val(fields(intel))
    End Sub

    ''' <summary>
    ''' Socket colours 1 meta, 2 red, 4 yellow, 8 blue; gem colours grouped as loadGemData groups
    ''' them for the default-gem lists.
    ''' </summary>
    Private Function gemFitsSocket(ByVal gemColor As String, ByVal socket As String) As Boolean
        ' Example: gem colour "3" fits both red (2) and blue (8) sockets, while "6" fits only meta
        ' (1). Any other socket code fits nothing.
        Select Case socket
            Case "1"
                Return gemColor = "6"
            Case "2"
                Return gemColor = "0" Or gemColor = "3" Or gemColor = "5"
            Case "4"
                Return gemColor = "2" Or gemColor = "4" Or gemColor = "5"
            Case "8"
                Return gemColor = "1" Or gemColor = "3" Or gemColor = "4"
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Downloads the whole response as text and then parses it. Network and malformed-XML failures
    ''' reach the caller as exceptions.
    ''' </summary>
    Private Function readXml(ByVal address As String) As XmlDocument
        Dim doc As New XmlDocument
        Using client As New WebClient
            doc.LoadXml(client.DownloadString(address))
        End Using
        Return doc
    End Function

    ''' <summary>
    ''' Runs on ArmoryWorker's thread, so it only fills the stored values; parseTalents and
    ''' parseGear put them on the form afterwards.
    ''' </summary>
    Public Sub doArmoryImport(ByVal name As String, ByVal realm As String, ByVal zone As String)
        Dim address As String = ""
        ' Only "US" and "EU" pick a base address from the settings.
        If zone = "US" Then address = My.Settings.ArmoryUS
        If zone = "EU" Then address = My.Settings.ArmoryEU
        ' Escaping keeps spaces and apostrophes in the realm or name from breaking the query
        ' string.
        Dim query As String = "?r=" & Uri.EscapeDataString(realm) & "&cn=" & Uri.EscapeDataString(name)

        Dim sheet As XmlDocument = readXml(address & "character-sheet.xml" & query)
        Dim character As XmlElement = sheet.SelectSingleNode("//characterInfo/character")
        ' Checked before the second download, so a missing character fails with a readable
        ' message.
        If character Is Nothing Then Throw New Exception("Character " & name & " of " & realm & " not found on the Armory.")
        Dim talents As XmlDocument = readXml(address & "character-talents.xml" & query)

        StoredShamanLevel = character.GetAttribute("level")
        StoredRace = character.GetAttribute("race")
        rawGear.Clear()
        For Each item As XmlElement In sheet.SelectNodes("//items/item")
            ' Six fields per entry (slot, item id, three gem ids, enchant id), which parseGear
            ' reads by position.
            rawGear.Add(item.GetAttribute("slot") & ";" & item.GetAttribute("id") & ";" & item.GetAttribute("gem0Id") & ";" & item.GetAttribute("gem1Id") & ";" & item.GetAttribute("gem2Id") & ";" & item.GetAttribute("permanentenchant"))
        Next

        ' Only the active talent group is read, so the spec in use is the one imported.
        Dim group As XmlElement = talents.SelectSingleNode("//talentGroup[@active='1']")
        rawTalents = CType(group.SelectSingleNode("talentSpec"), XmlElement).GetAttribute("value")
        rawGlyphs = ""
        For Each glyph As XmlElement In group.SelectNodes("glyphs/glyph")
            ' Each name ends with ";", so the split list ends with an empty entry, which matches
            ' no glyph name.
            rawGlyphs = rawGlyphs & glyph.GetAttribute("name") & ";"
        Next
    End Sub

    ''' <summary>
    ''' One digit per talent, the elemental tree's 25 first and then enhancement's.
    ''' </summary>
    Public Sub parseTalents()
        ' Mid is 1-based and returns "" past the end, so a short talent string blanks the later
        ' boxes instead of failing.
        Form1.Concussion.Text = Mid(rawTalents, 2, 1)
        Form1.CallofFlame.Text = Mid(rawTalents, 3, 1)
        Form1.ElementalFury.Text = Mid(rawTalents, 8, 1)
        ' Only rank "1" ticks the box.
        Form1.CallofThunder.Checked = (Mid(rawTalents, 12, 1) = "1")
        Form1.ElementalPrecision.Text = Mid(rawTalents, 14, 1)
        Form1.StormEarthFire.Text = Mid(rawTalents, 17, 1)
        Form1.BoomingEchoes.Text = Mid(rawTalents, 18, 1)
        Form1.ElementalOath.Text = Mid(rawTalents, 19, 1)
        Form1.LightningOverload.Text = Mid(rawTalents, 20, 1)
        Form1.LavaFlows.Text = Mid(rawTalents, 23, 1)
        Form1.Shamanism.Text = Mid(rawTalents, 24, 1)
        ' Position 28 is past the 25 elemental digits, so it is the third enhancement talent.
        Form1.AncestralKnowledge.Text = Mid(rawTalents, 28, 1)
        Form1.ThunderingStrikes.Text = Mid(rawTalents, 30, 1)
        Form1.ElementalWeapons.Text = Mid(rawTalents, 33, 1)

        Dim glyphs() As String = Split(rawGlyphs, ";")
        ' Names must match exactly; IndexOf gives -1 when a name is absent.
        Form1.GoFTWCheckBox.Checked = Array.IndexOf(glyphs, "Glyph of Flametongue Weapon") >= 0
        Form1.GoLCheckBox.Checked = Array.IndexOf(glyphs, "Glyph of Lava") >= 0
        Form1.GoLBCheckBox.Checked = Array.IndexOf(glyphs, "Glyph of Lightning Bolt") >= 0
        Form1.GoToWCheckBox.Checked = Array.IndexOf(glyphs, "Glyph of Totem of Wrath") >= 0
    End Sub

    ''' <summary>
    ''' Puts the imported items in their slots. The Armory numbers the slots 0 Head to 17 Relic;
    ''' 3 (shirt) has no place on the form.
    ''' </summary>
    Public Sub parseGear()
        ' Both arrays are indexed by the Armory slot number and must stay aligned; index 3 is
        ' blank in both.
        Dim slots() As String = {"Head", "Neck", "Shoulder", "", "Chest", "Waist", "Legs", "Feet", "Wrist", "Hands", "Finger1", "Finger2", "Trinket1", "Trinket2", "Back", "MainHand", "OffHand", "Relic"}
        Dim combos() As ComboBox = {Form1.HeadCombo, Form1.NeckCombo, Form1.ShouldersCombo, Nothing, Form1.ChestCombo, Form1.WaistCombo, Form1.LegsCombo, Form1.FeetCombo, Form1.WristCombo, Form1.HandsCombo, Form1.Finger1Combo, Form1.Finger2Combo, Form1.Trinket1Combo, Form1.Trinket2Combo, Form1.BackCombo, Form1.MainHandCombo, Form1.OffHandCombo, Form1.RelicCombo}
        CurrentGear.Clear()
        CurrentGems.Clear()
        CurrentEnchants.Clear()
        ' Held True while the slot boxes are rewritten, as set loading does during its own refill.
        LoadDisable = True
        For Each entry As String In rawGear
            Dim parts() As String = Split(entry, ";")
            Dim index As Integer = Val(parts(0))
            ' Slot numbers above 17, and slot 3, are skipped.
            If index <= UBound(slots) AndAlso slots(index) <> "" Then
                If AllItemsArray_Id.Contains(parts(1)) Then
                    CurrentGear(slots(index)) = AllItemsArray_Id(parts(1))
                    ' Field 2 of a gear record is the item name.
                    combos(index).Text = Split(AllItemsArray_Id(parts(1)), ";")(2)
                    ' Rebuilt into the three-id form that processGearInfo splits.
                    CurrentGems(slots(index)) = parts(2) & ";" & parts(3) & ";" & parts(4)
                    ' Mode 1 turns the Armory's enchant id into the stored form, as set loading
                    ' does with saved ids.
                    CurrentEnchants(slots(index)) = getEnchantInfo(parts(5), 1)
                Else
                    ' Items missing from the local table are only reported, and their slot stays
                    ' out of CurrentGear.
                    Form1.TextBox1.AppendText("Unknown item: " & parts(1) & vbCrLf)
                End If
            End If
        Next
        LoadDisable = False
    End Sub

    Private Function readItem(ByVal id As String) As XmlElement
        ' Gives Nothing when the response has no item element, which callers treat as an unknown
        ' id.
        Return readXml(My.Settings.ItemDatabase & "?item=" & id & "&xml").SelectSingleNode("/wowhead/item")
    End Function

    ''' <summary>
    ''' jsonEquip holds "key":value pairs; a key that is absent gives the value of absent, "0" unless the caller names another.
    ''' </summary>
    Private Function equipValue(ByVal item As XmlElement, ByVal key As String, Optional ByVal absent As String = "0") As String
        ' Example: with jsonEquip "splpwr":23,"int":18 and key "int", the quoted-key pattern
        ' yields "18". Negative values keep their sign.
        Dim found As Match = Regex.Match(item("jsonEquip").InnerText, """" & key & """:(-?\d+)")
        If found.Success Then Return found.Groups(1).Value
        Return absent
    End Function

    ''' <summary>
    ''' Returns the item's gear.data record, "" for an id the item database does not know. The
    ''' record is added to the item tables and to Data/gear.data.
    ''' </summary>
    Public Function CheckItemDB(ByVal id As String, ByVal type As String) As String
        Dim item As XmlElement = readItem(id)
        If item Is Nothing Then Return ""
        Dim name As String = item("name").InnerText
        Dim bonusId As String = equipValue(item, "socketbonus")
        ' Field order matches what processGearInfo reads: 5 to 7 sockets, 8 bonus id, 9 int, 11
        ' SP, 12 hit, 13 crit, 14 haste. Absent sockets give "" rather than "0", and both count as
        ' no socket.
        Dim record As String = CType(item("inventorySlot"), XmlElement).GetAttribute("id") & ";" & id & ";" & name & ";" & equipValue(item, "armor") & ";0;" & _
            equipValue(item, "socket1", "") & ";" & equipValue(item, "socket2", "") & ";" & equipValue(item, "socket3", "") & ";" & bonusId & ";" & _
            equipValue(item, "int") & ";" & equipValue(item, "sta") & ";" & equipValue(item, "splpwr") & ";" & equipValue(item, "hitrtng") & ";" & _
            equipValue(item, "critstrkrtng") & ";" & equipValue(item, "hastertng") & ";0;0"
        ' Add throws on a name or id already present, before anything is written to gear.data.
        AllItemsArray_Name.Add(name, record)
        AllItemsArray_Id.Add(id, record)
        File.AppendAllText("Data/gear.data", record & vbCrLf)

        ' Example: "Socket Bonus: +7 Spell Power" gives 7 and "Spell Power".
        Dim tooltipBonus As Match = Regex.Match(item("htmlTooltip").InnerText, "Socket Bonus: \+(\d+) ([A-Za-z ]+)")
        ' Each bonus id is recorded once. A tooltip without a readable bonus leaves it unrecorded.
        If bonusId <> "0" And Not SocketBonus_Id.Contains(bonusId) And tooltipBonus.Success Then
            ' Columns in the socket bonus editor's order: SP, Crit, Hit, Haste, Int, Stam, MP5.
            Dim types() As String = {"SP", "Crit", "Hit", "Haste", "Int", "Stam", "MP5"}
            Dim words() As String = {"Spell Power", "Critical Strike", "Hit", "Haste", "Intellect", "Stamina", "mana"}
            Dim values() As String = {"0", "0", "0", "0", "0", "0", "0"}
            Dim typeIndex As Integer = 0
            ' The loop stops at the last index without testing it, so text that matches no word
            ' lands in the MP5 column. Example: "Critical Strike Rating" stops at 1, Crit.
            While typeIndex < UBound(words) And Not tooltipBonus.Groups(2).Value.StartsWith(words(typeIndex))
                typeIndex += 1
            End While
            values(typeIndex) = tooltipBonus.Groups(1).Value
            Dim label As String = "+" & tooltipBonus.Groups(1).Value & " " & types(typeIndex)
            ' Layout matches the bonus fields processGearInfo reads: id, source item id, label,
            ' then SP, Crit, Hit, Haste, Int, Stam and MP5 at 3 to 9.
            Dim bonus As String = bonusId & ";" & id & ";" & label & ";" & Join(values, ";")
            SocketBonus_Id.Add(bonusId, bonus)
            ' Different bonus ids can share a label such as "+7 SP"; the name table keeps the
            ' first.
            If Not SocketBonus_Name.ContainsKey(label) Then SocketBonus_Name.Add(label, bonus)
            File.AppendAllText("Data/socketbonus.data", bonus & vbCrLf)
        End If
        Return record
    End Function

    ''' <summary>
    ''' Returns the gem's gem.data record and adds it to Data/gem.data; the importer puts it in
    ''' the gem tables and lists.
    ''' </summary>
    Public Function parseGemFromWowhead(ByVal id As Integer) As String
        Dim item As XmlElement = readItem(id)
        ' Unlike CheckItemDB, an unknown gem id throws rather than returning "".
        If item Is Nothing Then Throw New Exception("Unknown gem: " & id)
        ' Field 2 is the item subclass id, which gemFitsSocket uses as the gem colour. Stat fields
        ' 3 to 7 follow the gem order that processGearInfo reads.
        Dim record As String = id & ";" & item("name").InnerText & ";" & CType(item("subclass"), XmlElement).GetAttribute("id") & ";" & _
            equipValue(item, "splpwr") & ";" & equipValue(item, "critstrkrtng") & ";" & equipValue(item, "hitrtng") & ";" & _
            equipValue(item, "hastertng") & ";" & equipValue(item, "int") & ";" & equipValue(item, "sta") & ";0;0"
        File.AppendAllText("Data/gem.data", record & vbCrLf)
        Return record
    End Function

End Module
