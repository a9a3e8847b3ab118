''' <summary>
''' Simulates and estimates damage for four spells and a periodic Flame Shock tick, all reading the
''' shared globals StoredSpellDmg, StoredCritPerc, StoredMetaCrit, Coefficients and TalentsHash. The
''' per-cast subs roll hit, crit and base damage once, append a comma-separated record to rawDamage,
''' and update clearcasting through the caller's ByRef CLEARCAST and clearcastingstate, so
''' consecutive casts must share those two variables. doFlameShock also sets the ByRef
''' FlameShockActive flag that doLavaBurst reads to force a crit. The Model functions return
''' expected damage without rolls by weighting with critdec and hitpct. The Stat functions build
''' display text of damage ranges from the base values in Variables.Spells.
''' </summary>
Module Spells

    ''' <summary>
    ''' Resolves one Lightning Bolt cast or, when overload is 4, an overload proc. Steps run in a
    ''' fixed order: base damage, crit bonus, CurseOE, EbonPlague, clearcasting bonus, overload
    ''' halving. Because mydam is an Integer, every assignment rounds to the nearest whole number
    ''' (to even on .5), so reordering these steps can shift results by a point or two.
    ''' </summary>
    Public Sub doLightningBolt(ByVal misspct, ByVal overload, ByVal currenttime, ByRef CLEARCAST, ByRef clearcastingstate, ByVal eleoathbonus, ByVal splo, ByVal sphi, ByVal extraSP)
        Dim spellhit As Int16 = checkForHit(CDec(misspct))
        Dim spelldamage As Integer
        Dim spellcrit As Decimal
        Dim elefurymod As Decimal
        Dim elefuryadd As Decimal
        Dim mydam As Integer
        If spellhit = 1 Then
            elefurymod = 0.5
            ' checkForCrit's result is treated as a crit only when it equals 2; the second
            ' argument is 0 here but 1 in the Lava Burst and Flame Shock routines.
            spellcrit = checkForCrit(StoredCritPerc, 0)
            spelldamage = RandomNumber(splo, sphi)
            ' Example: roll 700, StoredSpellDmg 1000, extraSP 0, coefficient 0.8 and a multiplier
            ' of 1.05 give (700 + 800) × 1.05 = 1575.
            mydam = (spelldamage + ((StoredSpellDmg + extraSP) * Coefficients("LB"))) * (CDec(TalentsHash("Concuss")) + StoredGoLBCheck)
            If spellcrit = 2 Then
                ' The crit bonus fraction is 0.5, or 0.545 when StoredMetaCrit is 1, then scaled
                ' by EleFury; if EleFury held 2, a 1575 hit would become 1575 + 1575 = 3150.
                If StoredMetaCrit = 1 Then elefurymod = 0.545
                elefurymod = elefurymod * TalentsHash("EleFury")
                elefuryadd = mydam * elefurymod
                mydam = mydam + elefuryadd
            End If
            mydam = mydam * TalentsHash("CurseOE")
            mydam = mydam * TalentsHash("EbonPlague")
            ' The eleoathbonus multiplier uses the clearcasting state from before this cast, since
            ' this cast's own crit only turns clearcasting on further down.
            If clearcastingstate = 1 Then
                mydam = mydam * eleoathbonus
            End If
            If overload = 4 Then
                ' Halving rounds to even on .5, so 1001 becomes 500 and 1003 becomes 502.
                mydam = mydam / 2
            End If
            ' Record layout: overload code, damage, crit result, clearcasting state before this
            ' cast's update, time; the first field is whatever the caller passed in overload.
            rawDamage.Add(overload & "," & mydam.ToString() & "," & spellcrit.ToString() & "," & clearcastingstate & "," & currenttime)
            ' A crit adds a bare "6" record when clearcasting was off or "10" when it was already
            ' on, then sets CLEARCAST to 2 and turns clearcasting on, and this happens for
            ' overload procs too.
            If spellcrit = 2 Then
                If clearcastingstate = 0 Then
                    rawDamage.Add("6")
                Else
                    rawDamage.Add("10")
                End If
                CLEARCAST = 2
                clearcastingstate = 1
            Else
                ' Overload procs (code 4) never call checkClearcasting, so they neither advance
                ' nor end the clearcasting state; only the parent cast does.
                If overload <> 4 Then
                    Call checkClearcasting(CLEARCAST, clearcastingstate)
                End If
            End If
        Else
            ' On a miss checkClearcasting runs before the zero-damage record is written, so this
            ' record shows the state after the check, unlike the hit path.
            If overload <> 4 Then Call checkClearcasting(CLEARCAST, clearcastingstate)
            rawDamage.Add(overload & ",0,0," & clearcastingstate & "," & currenttime)
        End If
    End Sub

    ''' <summary>
    ''' Follows the doLightningBolt flow with record code 1, no extraSP and no overload handling;
    ''' the multiplier is Concuss + CallFla and the crit fraction is scaled by EleFury + LavaFlo.
    ''' </summary>
    Public Sub doLavaBurst(ByVal misspct, ByVal currentTime, ByRef CLEARCAST, ByRef clearcastingstate, ByVal FlameShockActive, ByVal eleoathbonus, ByVal splo, ByVal sphi)
        Dim spellhit As Int16 = checkForHit(CDec(misspct))
        Dim spelldamage As Integer
        Dim spellcrit As Decimal
        Dim elefurymod As Decimal
        Dim elefuryadd As Decimal
        Dim mydam As Integer
        If spellhit = 1 Then
            elefurymod = 0.5
            spellcrit = 1
            ' FlameShockActive is the value doFlameShock sets to 1 on a hit and 0 on a miss, so
            ' the caller must pass the same variable to both routines.
            If FlameShockActive = 1 Then 'Instant crit if FS active
                spellcrit = 2
            Else
                spellcrit = checkForCrit(StoredCritPerc, 1)
            End If
            spelldamage = RandomNumber(splo, sphi)
            ' The coefficient term uses StoredSpellDmg alone and is added to the roll before the
            ' talent multiplier is applied.
            mydam = (spelldamage + StoredSpellDmg * Coefficients("LvB")) * (TalentsHash("Concuss") + TalentsHash("CallFla"))
            If spellcrit = 2 Then
                If StoredMetaCrit = 1 Then elefurymod = 0.545
                elefurymod = elefurymod * (TalentsHash("EleFury") + TalentsHash("LavaFlo"))
                elefuryadd = mydam * elefurymod
                mydam = mydam + elefuryadd
            End If
            mydam = mydam * TalentsHash("CurseOE")
            mydam = mydam * TalentsHash("EbonPlague")
            If clearcastingstate = 1 Then
                mydam = mydam * eleoathbonus
            End If
            rawDamage.Add("1," & mydam.ToString() & "," & spellcrit.ToString() & "," & clearcastingstate & "," & currentTime)
            If spellcrit = 2 Then 'If a crit proc CC
                If clearcastingstate = 0 Then 'If CC isn't active, proc
                    rawDamage.Add("6")
                Else
                    rawDamage.Add("10")
                End If
                CLEARCAST = 2 'Set flag to show a proc
                clearcastingstate = 1 'Set CC to active
            Else
                Call checkClearcasting(CLEARCAST, clearcastingstate)
            End If
        Else
            Call checkClearcasting(CLEARCAST, clearcastingstate) 'If we miss, just check if CC needs to be turned off
            rawDamage.Add("1,0,0," & clearcastingstate & "," & currentTime)
        End If
    End Sub

    ''' <summary>
    ''' Direct-damage part of Flame Shock, written with record code 2, with the same crit and
    ''' clearcasting handling as doLavaBurst; the multiplier is Concuss + BoomingEcho.
    ''' </summary>
    Public Sub doFlameShock(ByVal misspct, ByVal currentTime, ByRef CLEARCAST, ByRef clearcastingstate, ByRef FlameShockActive, ByVal eleoathbonus, ByVal splo, ByVal sphi)
        Dim spellhit As Int16 = checkForHit(CDec(misspct))
        Dim spelldamage As Integer
        Dim spellcrit As Decimal
        Dim elefurymod As Decimal
        Dim elefuryadd As Decimal
        Dim mydam As Integer
        If spellhit = 1 Then
            elefurymod = 0.5
            spellcrit = checkForCrit(StoredCritPerc, 1)
            spelldamage = RandomNumber(splo, sphi)
            mydam = (spelldamage + (StoredSpellDmg * Coefficients("FS"))) * (TalentsHash("Concuss") + TalentsHash("BoomingEcho"))
            If spellcrit = 2 Then
                If StoredMetaCrit = 1 Then elefurymod = 0.545
                elefurymod = elefurymod * TalentsHash("EleFury")
                elefuryadd = mydam * elefurymod
                mydam = mydam + elefuryadd
            End If
            mydam = mydam * TalentsHash("CurseOE")
            mydam = mydam * TalentsHash("EbonPlague")
            If clearcastingstate = 1 Then
                mydam = mydam * eleoathbonus
            End If
            rawDamage.Add("2," & mydam.ToString() & "," & spellcrit.ToString() & "," & clearcastingstate & "," & currentTime)
            ' Set only after the damage record is written; a later doLavaBurst call reads it to
            ' force a crit.
            FlameShockActive = 1
            If spellcrit = 2 Then
                If clearcastingstate = 0 Then
                    rawDamage.Add("6")
                Else
                    rawDamage.Add("10")
                End If
                CLEARCAST = 2
                clearcastingstate = 1
            Else
                Call checkClearcasting(CLEARCAST, clearcastingstate)
            End If
        Else
            Call checkClearcasting(CLEARCAST, clearcastingstate)
            rawDamage.Add("2,0,0," & clearcastingstate & "," & currentTime)
            FlameShockActive = 0 'Flame shock breaks on miss
        End If
    End Sub

    ''' <summary>
    ''' Same flow as doLightningBolt, including halving and skipping checkClearcasting for overload
    ''' code 4, but with the CL coefficient and Concuss alone as multiplier, without
    ''' StoredGoLBCheck.
    ''' </summary>
    Public Sub doChainLightning(ByVal misspct, ByVal overload, ByVal currentTime, ByRef CLEARCAST, ByRef clearcastingstate, ByVal eleoathbonus, ByVal splo, ByVal sphi, ByVal extraSP)
        Dim spellhit As Int16 = checkForHit(CDec(misspct))
        Dim spelldamage As Integer
        Dim spellcrit As Decimal
        Dim elefurymod As Decimal
        Dim elefuryadd As Decimal
        Dim mydam As Integer
        If spellhit = 1 Then
            elefurymod = 0.5
            spellcrit = checkForCrit(StoredCritPerc, 0)
            spelldamage = RandomNumber(splo, sphi)
            mydam = (spelldamage + ((StoredSpellDmg + extraSP) * Coefficients("CL"))) * TalentsHash("Concuss")
            If spellcrit = 2 Then
                If StoredMetaCrit = 1 Then elefurymod = 0.545
                elefurymod = elefurymod * TalentsHash("EleFury")
                elefuryadd = mydam * elefurymod
                mydam = mydam + elefuryadd
            End If
            mydam = mydam * TalentsHash("CurseOE")
            mydam = mydam * TalentsHash("EbonPlague")
            If clearcastingstate = 1 Then
                mydam = mydam * eleoathbonus
            End If
            If overload = 4 Then
                mydam = mydam / 2
            End If
            rawDamage.Add(overload & "," & mydam.ToString() & "," & spellcrit.ToString() & "," & clearcastingstate & "," & currentTime)
            If spellcrit = 2 Then
                If clearcastingstate = 0 Then
                    rawDamage.Add("6")
                Else
                    rawDamage.Add("10")
                End If
                CLEARCAST = 2
                clearcastingstate = 1
            Else
                If overload <> 4 Then
                    Call checkClearcasting(CLEARCAST, clearcastingstate)
                End If
            End If
        Else
            If overload <> 4 Then Call checkClearcasting(CLEARCAST, clearcastingstate)
            rawDamage.Add(overload & ",0,0," & clearcastingstate & "," & currentTime)
        End If
    End Sub

    ''' <summary>
    ''' Computes one periodic tick as a sixth of fsdotav, plus the Concuss bonus on that sixth, plus
    ''' dmgbonus raised by StormEarthFire times the FSDoT coefficient, then applies the clearcasting
    ''' bonus and a crit roll. It returns a two-element string array holding the tick damage and the
    ''' crit result (2 on crit). It writes nothing to rawDamage and leaves clearcasting untouched.
    ''' </summary>
    Public Function doFlameShockDoT(ByVal fsdotav, ByVal dmgbonus, ByVal CCActive, ByVal eleoathbonus) As String()
        Dim mydamage As Integer = 0
        Dim critdmg As Integer
        Dim dottick As Integer
        Dim dotcrit As Decimal = 0
        Dim elefuryadd As Decimal
        Dim critmult As Decimal
        Dim stormearthfire As Integer
        Dim dotmod As Integer

        ' The Integer assignment rounds, so fsdotav 835 gives 139.17, stored as 139.
        dottick = fsdotav / 6
        ' Each StormEarthFire point adds 20% of dmgbonus; with 3 points and dmgbonus 1000 this is
        ' 1000 × 60 / 100 = 600.
        stormearthfire = dmgbonus * ((CInt(TalentsHash("StormEarthFire")) * 20) / 100)
        dotmod = (dmgbonus + stormearthfire) * CDec(Coefficients("FSDoT"))
        ' Subtracting 1 from Concuss isolates its extra fraction, so only the base tick is scaled
        ' and dotmod is not; with Concuss 1.05 and a 139 tick this adds 6.95, stored as 7.
        critdmg = dottick * (CDec(TalentsHash("Concuss")) - 1)
        mydamage = dottick + critdmg + dotmod
        If CCActive = 1 Then
            mydamage = mydamage * eleoathbonus
        End If
        critmult = 0.5
        ' The crit is rolled after the clearcasting bonus, so the crit bonus multiplies the
        ' already boosted value.
        dotcrit = checkForCrit(StoredCritPerc, 1)
        If dotcrit = 2 Then
            If StoredMetaCrit = 1 Then critmult = 0.545
            critmult = critmult * TalentsHash("EleFury")
            elefuryadd = mydamage * critmult
            mydamage = mydamage + elefuryadd
        End If
        doFlameShockDoT = {mydamage, dotcrit}
    End Function

    ''' <summary>
    ''' Expected Lightning Bolt damage with no rolls: lbav takes the place of the random roll,
    ''' critdec − 1 weights the crit bonus, hitpct weights the whole result, and dmgbonus is a final
    ''' multiplier before rounding; the clearcasting bonus is not part of this figure.
    ''' </summary>
    Public Function doLightningBoltModel(ByVal lbav, ByVal critdec, ByVal hitpct, ByVal dmgbonus, ByVal extraSP)
        Dim spellcrit As Decimal
        Dim elefuryadd As Decimal
        Dim mydam As Integer = 0
        mydam = lbav + ((StoredSpellDmg + extraSP) * Coefficients("LB"))
        mydam = mydam * (CDec(TalentsHash("Concuss")) + StoredGoLBCheck)
        spellcrit = 0.5
        If StoredMetaCrit = 1 Then spellcrit = 0.545
        spellcrit = spellcrit * TalentsHash("EleFury")
        ' Example: mydam 2000, crit fraction 1.0 and critdec 1.25 add 2000 × 1.0 × 0.25 = 500,
        ' giving 2500.
        elefuryadd = mydam * spellcrit * (critdec - 1)
        mydam = mydam + elefuryadd
        mydam = mydam * TalentsHash("CurseOE")
        mydam = mydam * TalentsHash("EbonPlague")
        mydam = mydam * hitpct
        ' Math.Round to zero places rounds to even on .5; the result is returned as Object because
        ' the function declares no return type.
        mydam = Math.Round(mydam * dmgbonus, 0)
        Return mydam
    End Function

    ''' <summary>
    ''' Same shape as doLightningBoltModel, with the Lava Burst coefficient, the Concuss + CallFla
    ''' multiplier and the EleFury + LavaFlo crit fraction, but the crit bonus is weighted by hitpct
    ''' rather than by critdec − 1.
    ''' </summary>
    Public Function doLavaBurstModel(ByVal lvbav, ByVal critdec, ByVal hitpct, ByVal dmgbonus)
        Dim spellcrit As Decimal
        Dim elefuryadd As Decimal
        Dim mydam As Integer = 0
        mydam = lvbav + StoredSpellDmg * Coefficients("LvB")
        mydam = mydam * (TalentsHash("Concuss") + TalentsHash("CallFla"))
        spellcrit = 0.5
        If StoredMetaCrit = 1 Then spellcrit = 0.545
        spellcrit = spellcrit * (TalentsHash("EleFury") + TalentsHash("LavaFlo"))
        elefuryadd = mydam * spellcrit
        elefuryadd = elefuryadd * hitpct
        mydam = mydam + elefuryadd
        mydam = mydam * TalentsHash("CurseOE")
        mydam = mydam * TalentsHash("EbonPlague")
        mydam = mydam * hitpct
        mydam = Math.Round(mydam * dmgbonus, 0)
        Return mydam
    End Function

    ''' <summary>
    ''' Expected Flame Shock direct damage: fsav plus StoredSpellDmg × the FS coefficient, times
    ''' Concuss + BoomingEcho, with the crit bonus weighted by critdec − 1, then CurseOE,
    ''' EbonPlague, hitpct and dmgbonus.
    ''' </summary>
    Public Function doFlameShockModel(ByVal fsav, ByVal critdec, ByVal hitpct, ByVal dmgbonus)
        Dim spellcrit As Decimal
        Dim elefuryadd As Decimal
        Dim mydam As Integer = 0
        mydam = (fsav + (StoredSpellDmg * Coefficients("FS"))) * (TalentsHash("Concuss") + TalentsHash("BoomingEcho"))
        spellcrit = 0.5
        If StoredMetaCrit = 1 Then spellcrit = 0.545
        spellcrit = spellcrit * TalentsHash("EleFury")
        elefuryadd = mydam * spellcrit * (critdec - 1)
        mydam = mydam + elefuryadd
        mydam = mydam * TalentsHash("CurseOE")
        mydam = mydam * TalentsHash("EbonPlague")
        mydam = mydam * hitpct
        mydam = Math.Round(mydam * dmgbonus, 0)
        Return mydam
    End Function

    ''' <summary>
    ''' Expected value of one tick, built the same way as in doFlameShockDoT but with the crit bonus
    ''' weighted by critdec − 1 instead of rolled, and with no clearcasting or hit weighting.
    ''' </summary>
    Public Function doFlameShockDoTModel(ByVal fsdotav, ByVal dmgbonus, ByVal critdec)
        Dim mydamage As Integer
        Dim critdmg As Integer
        Dim dottick As Integer
        Dim elefuryadd As Decimal
        Dim critmult As Decimal
        Dim stormearthfire As Integer
        Dim dotmod As Integer

        critmult = 0.5
        mydamage = 0
        dottick = fsdotav / 6
        stormearthfire = dmgbonus * ((CInt(TalentsHash("StormEarthFire")) * 20) / 100)
        dotmod = (dmgbonus + stormearthfire) * CDec(Coefficients("FSDoT"))
        critdmg = dottick * (CDec(TalentsHash("Concuss")) - 1)
        mydamage = dottick + critdmg + dotmod
        If StoredMetaCrit = 1 Then critmult = 0.545
        critmult = critmult * TalentsHash("EleFury")
        elefuryadd = mydamage * critmult * (critdec - 1)
        mydamage = mydamage + elefuryadd
        doFlameShockDoTModel = mydamage
    End Function

    ''' <summary>
    ''' Expected Chain Lightning damage, computed like doLightningBoltModel but with the CL
    ''' coefficient and Concuss alone as multiplier.
    ''' </summary>
    Public Function doChainLightningModel(ByVal clav, ByVal critdec, ByVal hitpct, ByVal dmgbonus, ByVal extraSP)
        Dim spellcrit As Decimal
        Dim elefuryadd As Decimal
        Dim mydam As Integer = 0
        mydam = clav + ((StoredSpellDmg + extraSP) * Coefficients("CL"))
        mydam = mydam * TalentsHash("Concuss")
        spellcrit = 0.5
        If StoredMetaCrit = 1 Then spellcrit = 0.545
        spellcrit = spellcrit * TalentsHash("EleFury")
        elefuryadd = mydam * spellcrit * (critdec - 1)
        mydam = mydam + elefuryadd
        mydam = mydam * TalentsHash("CurseOE")
        mydam = mydam * TalentsHash("EbonPlague")
        mydam = mydam * hitpct
        mydam = Math.Round(mydam * dmgbonus, 0)
        Return mydam
    End Function

    ''' <summary>
    ''' Builds two display lines with Lightning Bolt's normal and crit damage ranges, each also
    ''' shown with the clearcasting bonus, from the low and high base values stored under "LB" plus
    ''' StoredShamanLevel.
    ''' </summary>
    Public Function doLightningBoltStat()
        Dim dspccmult As Decimal
        Dim dspcritlowcc As Integer
        Dim dspcrithighcc As Integer
        Dim dsphighcc As Integer
        Dim dsphigh As Integer
        Dim dspcritmod As Decimal
        Dim dspcritlow As Decimal
        Dim dspcrithigh As Decimal
        Dim dsplowcc As Integer
        Dim dsplow As Integer
        Dim dspoutput As String = ""
        ' The Spells entry must hold at least two comma-separated numbers, low then high base
        ' damage, or dspbase(1) fails.
        Dim dspbase() As String = Split(Variables.Spells("LB" & StoredShamanLevel), ",")
        Dim relicdmg As Integer = 0
        ' A relic whose text contains "40267" adds 165 to spell power and one containing "28248"
        ' adds 55; the second test runs last, so if both matched the value would be 55. This bonus
        ' goes through the LB coefficient like StoredSpellDmg.
        If CurrentGear("Relic") <> "" Then
            If CurrentGear("Relic").ToString().Contains("40267") Then
                relicdmg = 55 * 3
            End If
            If CurrentGear("Relic").ToString().Contains("28248") Then
                relicdmg = 55
            End If
        End If
        ' dspbase holds strings; adding the numeric term converts them to numbers, and the Integer
        ' target rounds the sum.
        dsplow = dspbase(0) + ((StoredSpellDmg + relicdmg) * Coefficients("LB"))
        dsphigh = dspbase(1) + ((StoredSpellDmg + relicdmg) * Coefficients("LB"))
        dsplow = dsplow * (TalentsHash("Concuss") + StoredGoLBCheck)
        dsphigh = dsphigh * (TalentsHash("Concuss") + StoredGoLBCheck)
        dspcritmod = 0.5
        If StoredMetaCrit = 1 Then dspcritmod = 0.545
        dspcritmod = dspcritmod * TalentsHash("EleFury")
        ' Crit figures are rounded once here and then kept as Decimal, while the normal figures
        ' are Integers that round after each multiply.
        dspcritlow = Math.Round((dsplow * dspcritmod) + dsplow, 0)
        dspcrithigh = Math.Round((dsphigh * dspcritmod) + dsphigh, 0)
        dsplow = dsplow * TalentsHash("CurseOE")
        dsplow = dsplow * TalentsHash("EbonPlague")
        dsphigh = dsphigh * TalentsHash("CurseOE")
        dsphigh = dsphigh * TalentsHash("EbonPlague")
        dspcritlow = dspcritlow * TalentsHash("CurseOE")
        dspcritlow = dspcritlow * TalentsHash("EbonPlague")
        dspcrithigh = dspcrithigh * TalentsHash("CurseOE")
        dspcrithigh = dspcrithigh * TalentsHash("EbonPlague")
        dspccmult = 1
        ' EleOath is compared as text: "3" gives 1.05, "5" gives 1.1, and any other value keeps
        ' the multiplier at 1.
        If TalentsHash("EleOath") = "3" Then
            dspccmult = 1.05
        ElseIf TalentsHash("EleOath") = "5" Then
            dspccmult = 1.1
        End If
        ' Example: a low end of 1575 with EleOath "5" gives 1732.5, stored as 1732 because
        ' rounding goes to even.
        dsplowcc = dsplow * dspccmult
        dsphighcc = dsphigh * dspccmult
        dspcritlowcc = dspcritlow * dspccmult
        dspcrithighcc = dspcrithigh * dspccmult
        dspoutput = "Lightning Bolt Damage: " & dsplow & " - " & dsphigh & " (With CC up: " & dsplowcc & " - " & dsphighcc & ")" & vbCrLf
        dspoutput = dspoutput & "Lightning Bolt Crit Damage: " & dspcritlow & " - " & dspcrithigh & " (With CC up: " & dspcritlowcc & " - " & dspcrithighcc & ")" & vbCrLf
        Return dspoutput
    End Function

    ''' <summary>
    ''' Builds the same two display lines as doLightningBoltStat for Lava Burst, reading the base
    ''' values stored under "LvB" plus StoredShamanLevel and using the Lava Burst multipliers, with
    ''' no extra spell-power term.
    ''' </summary>
    Public Function doLavaBurstStat()
        Dim dspccmult As Decimal
        Dim dspcritlowcc As Integer
        Dim dspcrithighcc As Integer
        Dim dsphighcc As Integer
        Dim dsphigh As Integer
        Dim dspcritmod As Decimal
        Dim dspcritlow As Decimal
        Dim dspcrithigh As Decimal
        Dim dsplowcc As Integer
        Dim dsplow As Integer
        Dim dspoutput As String = ""
        Dim dspbase() As String = Split(Variables.Spells("LvB" & StoredShamanLevel), ",")
        If CurrentGear("Relic") <> "" Then
            If CurrentGear("Relic").ToString().Contains("38361") Then 'If the player has the appropriate relic equipped, adding the bonus
                ' String plus Integer adds numerically under late binding, so a base of "1000"
                ' becomes 1121 and is stored back into the array as text before the coefficient
                ' term is added.
                dspbase(0) = dspbase(0) + 121
                dspbase(1) = dspbase(1) + 121
            End If
        End If
        dsplow = dspbase(0) + (StoredSpellDmg * Coefficients("LvB"))
        dsphigh = dspbase(1) + (StoredSpellDmg * Coefficients("LvB"))
        dsplow = dsplow * (TalentsHash("Concuss") + TalentsHash("CallFla"))
        dsphigh = dsphigh * (TalentsHash("Concuss") + TalentsHash("CallFla"))
        dspcritmod = 0.5
        If StoredMetaCrit = 1 Then dspcritmod = 0.545
        ' The crit range uses EleFury + LavaFlo, the same fraction doLavaBurst applies to a rolled
        ' crit.
        dspcritmod = dspcritmod * (TalentsHash("EleFury") + TalentsHash("LavaFlo"))
        dspcritlow = Math.Round((dsplow * dspcritmod) + dsplow, 0)
        dspcrithigh = Math.Round((dsphigh * dspcritmod) + dsphigh, 0)
        dsplow = dsplow * TalentsHash("CurseOE")
        dsplow = dsplow * TalentsHash("EbonPlague")
        dsphigh = dsphigh * TalentsHash("CurseOE")
        dsphigh = dsphigh * TalentsHash("EbonPlague")
        dspcritlow = dspcritlow * TalentsHash("CurseOE")
        dspcritlow = dspcritlow * TalentsHash("EbonPlague")
        dspcrithigh = dspcrithigh * TalentsHash("CurseOE")
        dspcrithigh = dspcrithigh * TalentsHash("EbonPlague")
        dspccmult = 1
        If TalentsHash("EleOath") = "3" Then
            dspccmult = 1.05
        ElseIf TalentsHash("EleOath") = "5" Then
            dspccmult = 1.1
        End If
        dsplowcc = dsplow * dspccmult
        dsphighcc = dsphigh * dspccmult
        dspcritlowcc = dspcritlow * dspccmult
        dspcrithighcc = dspcrithigh * dspccmult
        dspoutput = "Lava Burst Damage: " & dsplow & " - " & dsphigh & " (With CC up: " & dsplowcc & " - " & dsphighcc & ")" & vbCrLf
        dspoutput = dspoutput & "Lava Burst Crit Damage: " & dspcritlow & " - " & dspcrithigh & " (With CC up: " & dspcritlowcc & " - " & dspcrithighcc & ")" & vbCrLf
        Return dspoutput
    End Function

End Module
