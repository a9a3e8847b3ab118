''' <summary>
''' Turns Form1 inputs into talent values and stored settings, then either simulates a fight cast by
''' cast with random hit, crit and overload rolls, or models the same cast priority with average
''' damage, and finally writes the outcome back to Form1. The parts share module-level tables:
''' TalentsHash, Coefficients, Ratings and Variables.Spells, which populateVariables seeds and
''' doTalentCheck overwrites, plus the Stored* fields filled by moveToStorageChar and
''' moveToStorageStats. Both runs read those tables and append to rawDamage. parseDamageResults then
''' reads rawDamage according to the doModel checkbox: many typed records from the simulation, or
''' one 20-field record at index 0 from the model.
''' </summary>
Public Module Other
    ''' <summary>
    ''' Reads each talent control and writes one TalentsHash entry per talent as a multiplier, a
    ''' crit or hit percent, or a point count. The runs and helpers read these entries later. The
    ''' three spell coefficients are rebuilt from their "Orig" base on every call, so calling this
    ''' again does not stack the Shamanism bonus.
    ''' </summary>
    Public Sub doTalentCheck()
        'FORM1 TALENTS START HERE'
        If Form1.Concussion.Text <> "0" Then
            ' Percent per point, as a multiplier: a text of "5" gives 1 + 5/100 = 1.05. The
            ' division relies on VB converting the text to a number.
            TalentsHash("Concuss") = CDec(1 + (Form1.Concussion.Text / 100))
        Else
            TalentsHash("Concuss") = 1D
        End If
        ' Additive fraction at 2 percent per point, starting from 0: "3" gives 0.06.
        If Form1.CallofFlame.Text <> "0" Then TalentsHash("CallFla") = CDec(0 + (Form1.CallofFlame.Text * 2 / 100)) Else TalentsHash("CallFla") = 0D
        ' Any nonzero value starts at 1.5 and adds 0.1 per point, so "5" gives 2.0. doModelRun
        ' uses EleFury − 1 as the extra damage a crit adds, so the value 1 for zero points makes
        ' crits add nothing there.
        If Form1.ElementalFury.Text <> "0" Then TalentsHash("EleFury") = CDec(1.5 + Form1.ElementalFury.Text * 10 / 100) Else TalentsHash("EleFury") = 1D
        ' Five crit percent. doModelRun always adds it, while checkForCrit adds it only when its
        ' FS argument is 0.
        If Form1.CallofThunder.Checked = True Then TalentsHash("CallThu") = 5 Else TalentsHash("CallThu") = 0
        ' Stored as points. getMissPercent takes one hit percent off the miss for each point.
        If Form1.ElementalPrecision.Text <> "0" Then TalentsHash("ElePrec") = CInt(Form1.ElementalPrecision.Text) Else TalentsHash("ElePrec") = 0
        ' One point stores 3 and any other nonzero text stores 5. The number serves two purposes:
        ' it is added as crit percent, and it is compared with "3" and "5" later to choose the
        ' Oath damage bonus.
        If Form1.ElementalOath.Text <> "0" Then
            If Form1.ElementalOath.Text = "1" Then
                TalentsHash("EleOath") = 3
            Else
                TalentsHash("EleOath") = 5
            End If
        Else
            TalentsHash("EleOath") = 0
        End If
        ' Proc chance in percent at 11 per point, so "3" gives 33. The simulation rolls 1 to 100
        ' against it, and the model divides it by 200.
        If Form1.LightningOverload.Text <> "0" Then TalentsHash("LightOver") = CInt(Form1.LightningOverload.Text) * 11 Else TalentsHash("LightOver") = 0
        ' Text other than "0" to "3" matches no branch, so the entry keeps whatever value it held
        ' before.
        If Form1.LavaFlows.Text <> "0" Then
            If Form1.LavaFlows.Text = "1" Then
                TalentsHash("LavaFlo") = 0.06D
            ElseIf Form1.LavaFlows.Text = "2" Then
                TalentsHash("LavaFlo") = 0.12D
            ElseIf Form1.LavaFlows.Text = "3" Then
                TalentsHash("LavaFlo") = 0.24D
            End If
        Else
            TalentsHash("LavaFlo") = 0D
        End If
        ' doSimulationRun multiplies this by 10 and subtracts the result from a 6-second Flame
        ' Shock reapply delay, so 0.2 leaves 4 seconds.
        If Form1.BoomingEchoes.Text <> "0" Then
            If Form1.BoomingEchoes.Text = "1" Then
                TalentsHash("BoomingEcho") = 0.1D
            Else
                TalentsHash("BoomingEcho") = 0.2D
            End If
        Else
            TalentsHash("BoomingEcho") = 0D
        End If
        ' Stores the control text itself. The runs compare it with "1", "2" and "3" to shorten the
        ' Chain Lightning gap.
        If Form1.StormEarthFire.Text <> "0" Then TalentsHash("StormEarthFire") = Form1.StormEarthFire.Text Else TalentsHash("StormEarthFire") = 0
        ' Adds 4 percent per Shamanism point to the base coefficient: with five points, 0.714 +
        ' 20/100 = 0.914. CInt throws if the text is not numeric.
        Coefficients("LB") = Coefficients("LBOrig") + ((CInt(Form1.Shamanism.Text) * 4) / 100)
        Coefficients("CL") = Coefficients("CLOrig") + ((CInt(Form1.Shamanism.Text) * 4) / 100)
        ' Lava Burst takes 5 percent per point, and StoredGoLvBCheck is also added on top of its
        ' base.
        Coefficients("LvB") = Coefficients("LvBOrig") + StoredGoLvBCheck + ((CInt(Form1.Shamanism.Text) * 5) / 100)
        If Form1.ThunderingStrikes.Text <> "0" Then TalentsHash("ThuStri") = CInt(Form1.ThunderingStrikes.Text) Else TalentsHash("ThuStri") = 0
        ' A plain multiplier of 1.1 or 1. This replaces the "0.0" that populateVariables seeds.
        If Form1.CurseofElements.Checked = True Then
            TalentsHash("CurseOE") = 1.1D
        Else
            TalentsHash("CurseOE") = 1
        End If
        If Form1.EbonPlaguebringer.Checked = True Then
            TalentsHash("EbonPlague") = 1.13D
        Else
            TalentsHash("EbonPlague") = 1
        End If
        ' Winter's Chill adds 6 crit percent. Improved Faerie Fire counts as 3 hit percent in
        ' getMissPercent.
        If Form1.WintersChill.Checked = True Then
            TalentsHash("Winters") = 6
        Else
            TalentsHash("Winters") = 0
        End If
        If Form1.ImpFaerieFire.Checked = True Then
            TalentsHash("ImpFaFi") = 3
        Else
            TalentsHash("ImpFaFi") = 0
        End If
        ' Both runs read this flag to switch to the phase-two cast times at the start of the
        ' fight.
        If Form1.Heroism.Checked = True Then
            StoredHeroism = True
        Else
            StoredHeroism = False
        End If
    End Sub
    ''' <summary>
    ''' Random fight simulation. FightClock is the clock in seconds. Each pass makes one cast, adds
    ''' its cast time and latency, and the spell helpers record results in rawDamage for
    ''' parseSimulationResults.
    ''' </summary>
    Public Sub doSimulationRun()
        ' The flags come from the cycle text. "LB/CL/LvB" turns on both flags, and any unlisted
        ' text leaves Lightning Bolt as the only cast. Lava Burst is gated by useFlameShock as
        ' well, so every cycle that uses it also applies Flame Shock.
        Dim useChainLightning As Byte = 0
        Dim useFlameShock As Byte = 0
        Dim TotemOfTranquilAirBonus As Integer = 0
        Dim UnrelentingStormBonus As Integer = 0
        If CYCLE = "LB/CL" Or CYCLE = "LB/CL/LvB" Then
            useChainLightning = 1
        End If
        If CYCLE = "LB/LvB" Or CYCLE = "LB/CL/LvB" Then
            useFlameShock = 1
        End If
        Dim temp As String()
        ' The miss chance is worked out once and used for every cast in this run.
        Dim MissPercent As Decimal = getMissPercent()
        ' Each spell row is comma text, chosen by level. This run passes fields 0 and 1 to the
        ' spell helpers, and Flame Shock field 3 to the DoT helper. populateVariables adds Lava
        ' Burst rows for levels 75 to 80 only.
        Dim LBArray() As String = Split(Variables.Spells("LB" & StoredShamanLevel), ",")
        Dim LvBArray() As String = Split(Variables.Spells("LvB" & StoredShamanLevel), ",")
        Dim FLArray() As String = Split(Variables.Spells("FS" & StoredShamanLevel), ",")
        Dim CLArray() As String = Split(Variables.Spells("CL" & StoredShamanLevel), ",")
        ' If the head gem text contains either listed id, StoredMetaCrit is set to 1; otherwise it
        ' is set to 0. An empty head entry leaves StoredMetaCrit at whatever value it already had.
        If CurrentGems("Head") <> "" Then
            If CurrentGems("Head").ToString.Contains("34220") Or CurrentGems("Head").ToString.Contains("41285") Then
                StoredMetaCrit = 1
            Else
                StoredMetaCrit = 0
            End If
        End If
        ' Relic checks use substring matches. If both Unrelenting Storm ids were present, the
        ' later check would win and the bonus would be 55.
        If CurrentGear("Relic") <> "" Then
            If CurrentGear("Relic").ToString.Contains("38361") Then
                ' The array holds strings, so += goes through VB conversion: at level 75, "1012"
                ' becomes "1133" as text.
                LvBArray(0) += 121
                LvBArray(1) += 121
            End If
            If CurrentGear("Relic").ToString.Contains("45255") Then
                LvBArray(0) += 215
                LvBArray(1) += 215
            End If
            If CurrentGear("Relic").ToString.Contains("40267") Then
                UnrelentingStormBonus = 165
            End If
            If CurrentGear("Relic").ToString.Contains("28248") Then
                UnrelentingStormBonus = 55
            End If
            If CurrentGear("Relic").ToString.Contains("47666") Then
                TotemOfTranquilAirBonus = 200
            End If
        End If
        ' Spell timers are in fight seconds, and 0 means the spell has not been cast yet, which is
        ' why the checks below also accept "= 0".
        Dim LastCLCast As Decimal = 0
        Dim LastFSCast As Decimal = 0
        Dim LastLavaBurst As Decimal = 0
        Dim LastLustCast As Decimal = 0
        Dim ClearcastCharges As Integer = 0
        Dim ClearcastState As Byte = 0
        ' The simulation applies a flat Oath multiplier chosen by the stored points: 3 gives 1.05
        ' and 5 gives 1.1. doModelRun instead scales the bonus by the clearcast uptime setting.
        Dim EleOathBonus As Decimal = 1
        If TalentsHash("EleOath") = "3" Then
            EleOathBonus = 1.05D
        ElseIf TalentsHash("EleOath") = "5" Then
            EleOathBonus = 1.1D
        End If

        'PHASE 1 CALCULATIONS'
        Dim HastedLB As Decimal = getHastedCast(StoredLBCast, 0, TotemOfTranquilAirBonus)
        Dim HastedFSGCD As Decimal = getHastedCast(StoredFSGCD, 0, TotemOfTranquilAirBonus)
        Dim HastedLvB As Decimal = getHastedCast(StoredLvBCast, 0, TotemOfTranquilAirBonus)
        Dim HastedCL As Decimal = getHastedCast(StoredCLCast, 0, TotemOfTranquilAirBonus)
        If HastedLB < 1.0 Then HastedLB = 1
        If HastedFSGCD < 1.0 Then HastedFSGCD = 1
        If HastedLvB < 1.0 Then HastedLvB = 1
        If HastedCL < 1.0 Then HastedCL = 1

        'PHASE 2 CALCS'
        Dim HastedLBP2 As Decimal = getHastedCast(StoredLBCast, 1, TotemOfTranquilAirBonus)
        Dim HastedFSGCDP2 As Decimal = getHastedCast(StoredFSGCD, 1, TotemOfTranquilAirBonus)
        Dim HastedLvBP2 As Decimal = getHastedCast(StoredLvBCast, 1, TotemOfTranquilAirBonus)
        Dim HastedCLP2 As Decimal = getHastedCast(StoredCLCast, 1, TotemOfTranquilAirBonus)
        If HastedLBP2 < 1.0 Then HastedLBP2 = 1
        If HastedFSGCDP2 < 1.0 Then HastedFSGCDP2 = 1
        If HastedLvBP2 < 1.0 Then HastedLvBP2 = 1
        If HastedCLP2 < 1.0 Then HastedCLP2 = 1

        ''SET VARIABLES FOR PHASE ONE''
        Dim CurrentLB As Decimal = HastedLB
        Dim CurrentFS As Decimal = HastedFSGCD
        Dim CurrentLvB As Decimal = HastedLvB
        Dim CurrentCL As Decimal = HastedCL
        ' This is the minimum gap between Chain Lightning casts, not a global cooldown. Storm,
        ' Earth and Fire at 1, 2 or 3 points gives 5.25, 4.5 or 3.5 seconds.
        Dim gcd As Decimal = 6
        If TalentsHash("StormEarthFire") = "1" Then
            gcd = gcd - 0.75
        ElseIf TalentsHash("StormEarthFire") = "2" Then
            gcd = gcd - 1.5
        ElseIf TalentsHash("StormEarthFire") = "3" Then
            gcd = gcd - 2.5
        End If
        ' Minimum time after a Flame Shock before it can be cast again while no ticks are running:
        ' 6 seconds, or 5 and 4 with Booming Echoes at 0.1 and 0.2.
        Dim DoTSpellLength As Integer = 6
        If TalentsHash("BoomingEcho") <> "0" Then
            DoTSpellLength = DoTSpellLength - (TalentsHash("BoomingEcho") * 10)
        End If
        ' Ticks and the fade record both need FSTicksUp = 1. This method only ever clears it, and
        ' passes it into doFlameShock and doLavaBurst.
        Dim FSTicksUp As Byte = 0
        Dim FlameShockUp As Byte = 0
        Dim LastFSTick As Integer = 0
        Dim ClearcastFS As Integer = 0
        Dim HeroismState As Byte = 0
        Dim StateIsInstant As Byte = 0
        Dim FightClock As Decimal = 0

        'START THE SIMULATION
        While FightClock <= (StoredFightLength * 60)
            StateIsInstant = 0
            ' Heroism moves through three states: 0, then 1, then 2. The fade check comes first so
            ' the first pass can only start Heroism. Heroism starts at clock 0, and the first pass
            ' where the clock is strictly past 40 restores the phase-one times and logs "13".
            ' State 2 never switches back.
            If StoredHeroism = True And (LastLustCast + 40) < FightClock And HeroismState = 1 Then
                HeroismState = 2
                CurrentLB = HastedLB
                CurrentFS = HastedFSGCD
                CurrentLvB = HastedLvB
                CurrentCL = HastedCL
                rawDamage.Add("13")
            End If
            If StoredHeroism = True And HeroismState = 0 Then
                HeroismState = 1
                CurrentLB = HastedLBP2
                CurrentFS = HastedFSGCDP2
                CurrentLvB = HastedLvBP2
                CurrentCL = HastedCLP2
                rawDamage.Add("12")
                LastLustCast = FightClock
            End If
            ' Flame Shock ticks every 3s, measured from the last cast. LastFSTick is the offset of
            ' the last tick, and at most one tick is logged per pass. Record: 5, damage, crit
            ' flag, ClearcastState, timestamp.
            If FSTicksUp = 1 And (LastFSTick + LastFSCast + 3) <= FightClock Then
                temp = doFlameShockDoT(FLArray(3), StoredSpellDmg, ClearcastFS, EleOathBonus)
                rawDamage.Add("5," & temp(0) & "," & temp(1) & "," & ClearcastState & "," & (LastFSCast + LastFSTick + 3))
                LastFSTick += 3
            End If

            ' This check comes after the tick check, so the last tick is logged first. With a cast
            ' at 10, the offsets reach 18 on the pass at 28, and the DoT then fades in that same
            ' pass. That makes six ticks at most.
            If useFlameShock = 1 And LastFSCast + 18 <= FightClock And FSTicksUp = 1 Then
                rawDamage.Add("11")
                FSTicksUp = 0
                LastFSTick = 0
            End If

            'HANDLE FLAMESHOCK CASTING
            If useFlameShock = 1 And (LastFSCast = 0 Or (LastFSCast + 18) < FightClock) And FSTicksUp = 0 Then
                FlameShockUp = 1
                If ClearcastState = 1 Then
                    ClearcastFS = 1
                Else
                    ClearcastFS = 0
                End If
                doFlameShock(MissPercent, FightClock, ClearcastCharges, ClearcastState, FSTicksUp, EleOathBonus, FLArray(0), FLArray(1))
                LastFSCast = FightClock
                FightClock = FightClock + CurrentFS
                StateIsInstant = 1

                'HANDLES FLAMESHOCK REUPS DURING THE DOT COOLDOWN
            ElseIf useFlameShock = 1 And FSTicksUp = 0 And LastFSCast + DoTSpellLength <= FightClock Then
                If ClearcastState = 1 Then
                    ClearcastFS = 1
                Else
                    ClearcastFS = 0
                End If
                doFlameShock(MissPercent, FightClock, ClearcastCharges, ClearcastState, FSTicksUp, EleOathBonus, FLArray(0), FLArray(1))
                LastFSCast = FightClock
                FightClock = FightClock + CurrentFS
                StateIsInstant = 1

                'HANDLE LAVABURST CASTING
            ElseIf useFlameShock = 1 And (LastLavaBurst = 0 Or (LastLavaBurst + 8) <= FightClock) Then
                doLavaBurst(MissPercent, FightClock, ClearcastCharges, ClearcastState, FSTicksUp, EleOathBonus, LvBArray(0), LvBArray(1))
                FightClock += CurrentLvB
                LastLavaBurst = FightClock

                'HANDLE CHAIN LIGHTNING CASTING'
            ElseIf useChainLightning = 1 And (LastCLCast = 0 Or (LastCLCast + gcd) <= FightClock) Then
                doChainLightning(MissPercent, 3, FightClock, ClearcastCharges, ClearcastState, EleOathBonus, CLArray(0), CLArray(1), UnrelentingStormBonus)
                FightClock += CurrentCL
                LastCLCast = FightClock
                If TalentsHash("LightOver") <> 0 Then
                    Dim OverloadRoll As Integer = RandomNumber(1, 100)
                    If OverloadRoll <= CInt(TalentsHash("LightOver")) Then doChainLightning(MissPercent, 4, FightClock, ClearcastCharges, ClearcastState, EleOathBonus, CLArray(0), CLArray(1), UnrelentingStormBonus)
                End If

                'HANDLE LIGHTNING BOLT CASTING'
            Else
                doLightningBolt(MissPercent, 0, FightClock, ClearcastCharges, ClearcastState, EleOathBonus, LBArray(0), LBArray(1), UnrelentingStormBonus)
                FightClock += CurrentLB
                If TalentsHash("LightOver") <> 0 Then
                    Dim OverloadRoll As Integer = RandomNumber(1, 100)
                    If OverloadRoll <= CInt(TalentsHash("LightOver")) Then doLightningBolt(MissPercent, 4, FightClock, ClearcastCharges, ClearcastState, EleOathBonus, LBArray(0), LBArray(1), UnrelentingStormBonus)
                End If
            End If
            ' Latency is added after every cast. moveToStorageChar has already converted it from
            ' milliseconds to seconds.
            If StateIsInstant = 1 Then
                FightClock += StoredInstantLatency
            Else
                FightClock += StoredLatency
            End If
        End While
    End Sub
    ''' <summary>
    ''' A fixed model that follows the same cast priority as doSimulationRun but uses average damage
    ''' per cast from the Spells model helpers. A cast only goes ahead if it finishes inside the
    ''' fight. Array slots 0 to 5 hold Lightning Bolt, Chain Lightning, Flame Shock, Lava Burst,
    ''' overload and Flame Shock ticks. The run appends a single 20-field record, which
    ''' parseModelResults and parseTenResults read from index 0.
    ''' </summary>
    Public Sub doModelRun()
        Dim useChainLightning As Byte = 0
        Dim useFlameShock As Byte = 0
        Dim LastCLCast, LastFSCast, FightClock As Decimal
        Dim TotalFightDamage As Decimal
        Dim LastLavaBurst As Decimal
        Dim TotemOfTranquilAirBonus As Integer = 0
        Dim UnrelentingStormBonus As Integer = 0
        If CYCLE = "LB/CL" Or CYCLE = "LB/CL/LvB" Then
            useChainLightning = 1
        End If
        If CYCLE = "LB/LvB" Or CYCLE = "LB/CL/LvB" Then
            useFlameShock = 1
        End If

        'GET THE MISS PERCENT
        Dim MissPercent As Decimal = getMissPercent()
        ' getMissPercent returns the miss percentage, so this holds the hit fraction: a miss of 4
        ' gives 0.96. parseModelResults multiplies it by 100 and shows it as the hit rate.
        Dim HitFraction As Decimal = (100 - MissPercent) / 100

        'GET CRIT PERCENT
        Dim CritPct As Decimal = StoredCritPerc + TalentsHash("CallThu") + TalentsHash("Winters") + TalentsHash("EleOath")

        'CALC THE CRIT MULTIPLIER
        Dim CritMult As Decimal = 1 + ((CritPct / 100) * (TalentsHash("EleFury") - 1))

        'FIND OUT WHAT VARIABLES WE SHOULD BE DEALING WITH
        Dim LBArray() As String = Split(Variables.Spells("LB" & StoredShamanLevel), ",")
        ' Crits are folded into averages: CritPct adds stat crit, Call of Thunder, Winter's Chill
        ' and the Oath points, and CritMult = 1 + crit × (EleFury − 1). For example, 36 percent
        ' crit with EleFury 2.0 gives 1.36. The model reads field 2 of each spell row.
        Dim CLArray() As String = Split(Variables.Spells("CL" & StoredShamanLevel), ",")
        Dim FlArray() As String = Split(Variables.Spells("FS" & StoredShamanLevel), ",")
        Dim LvBArray() As String = Split(Variables.Spells("LvB" & StoredShamanLevel), ",")

        'GET META-GEM INFO'   
        If CurrentGems("Head") <> "" Then
            If CurrentGems("Head").ToString.Contains("34220") Or CurrentGems("Head").ToString.Contains("41285") Then
                StoredMetaCrit = 1
            Else
                StoredMetaCrit = 0
            End If
        End If

        'GET RELIC INFO'
        If CurrentGear("Relic") <> "" Then
            ' Relics add only to field 2, which is the only Lava Burst damage field the model
            ' reads.
            If CurrentGear("Relic").ToString.Contains("38361") Then LvBArray(2) += 121
            If CurrentGear("Relic").ToString.Contains("45255") Then LvBArray(2) += 215
            If CurrentGear("Relic").ToString.Contains("40267") Then UnrelentingStormBonus = 165
            If CurrentGear("Relic").ToString.Contains("28248") Then UnrelentingStormBonus = 55
            If CurrentGear("Relic").ToString.Contains("47666") Then TotemOfTranquilAirBonus = 200
        End If

        'HANDLE ELEMENTAL OATH
        Dim OathBonus As Decimal = 1
        ' The Oath bonus grows with StoredClearcastUp: 5 points with an uptime value of 0.5 give 1
        ' + 10 × 0.5 / 100 = 1.05. Any other Oath value leaves it at 1.
        If TalentsHash("EleOath") <> "0" Then
            If TalentsHash("EleOath") = "3" Then
                OathBonus = OathBonus + ((5 * StoredClearcastUp) / 100)
            ElseIf TalentsHash("EleOath") = "5" Then
                OathBonus = OathBonus + ((10 * StoredClearcastUp) / 100)
            End If
        End If

        'CALCULATE HASTED CASTS FOR PHASE ONE'
        Dim HastedLB As Decimal = getHastedCast(StoredLBCast, 0, TotemOfTranquilAirBonus)
        Dim HastedFS As Decimal = getHastedCast(StoredFSGCD, 0, TotemOfTranquilAirBonus)
        Dim HastedLvB As Decimal = getHastedCast(StoredLvBCast, 0, TotemOfTranquilAirBonus)
        Dim HastedCL As Decimal = getHastedCast(StoredCLCast, 0, TotemOfTranquilAirBonus)
        ' Flame Shock duration is 18 seconds, hasted the same way as casts. Dividing by 6 gives
        ' the spacing of six ticks, which is 3 seconds with no haste. The 1-second floor below is
        ' not applied to these two values.
        Dim HastedFL As Decimal = getHastedCast("18", 0, TotemOfTranquilAirBonus)
        Dim HastedFLDoT As Decimal = HastedFL / 6
        If HastedLB < 1.0 Then HastedLB = 1
        If HastedFS < 1.0 Then HastedFS = 1
        If HastedLvB < 1.0 Then HastedLvB = 1
        If HastedCL < 1.0 Then HastedCL = 1

        'CALCULATE HASTED CASTS FOR PHASE TWO'
        Dim HastedLBp2 As Decimal = getHastedCast(StoredLBCast, 1, TotemOfTranquilAirBonus)
        Dim HastedFSp2 As Decimal = getHastedCast(StoredFSGCD, 1, TotemOfTranquilAirBonus)
        Dim HastedLvBp2 As Decimal = getHastedCast(StoredLvBCast, 1, TotemOfTranquilAirBonus)
        Dim HastedCLp2 As Decimal = getHastedCast(StoredCLCast, 1, TotemOfTranquilAirBonus)
        ' Phase-two duration and tick spacing use the Heroism factor, so ticks come faster while
        ' Heroism is up.
        Dim HastedFLp2 As Decimal = getHastedCast("18", 1, TotemOfTranquilAirBonus)
        Dim HastedFLDoTp2 As Decimal = HastedFLp2 / 6
        If HastedLBp2 < 1.0 Then HastedLBp2 = 1
        If HastedFSp2 < 1.0 Then HastedFSp2 = 1
        If HastedLvBp2 < 1.0 Then HastedLvBp2 = 1
        If HastedCLp2 < 1.0 Then HastedCLp2 = 1

        'VARIABLES FOR PHASE ONE'
        Dim CurLB As Decimal = HastedLB
        Dim CurFS As Decimal = HastedFS
        Dim CurLvB As Decimal = HastedLvB
        Dim CurCL As Decimal = HastedCL
        Dim CurFL As Decimal = HastedFL
        Dim CurFLDoT As Decimal = HastedFLDoT
        ' Same minimum Chain Lightning gap as the simulation: 6 seconds, reduced by 0.75, 1.5 or
        ' 2.5.
        Dim Gcd As Decimal = 6
        If TalentsHash("StormEarthFire") = "1" Then
            Gcd = Gcd - 0.75
        ElseIf TalentsHash("StormEarthFire") = "2" Then
            Gcd = Gcd - 1.5
        ElseIf TalentsHash("StormEarthFire") = "3" Then
            Gcd = Gcd - 2.5
        End If

        ' StoredFightLength is in minutes: "5" gives 300 seconds.
        Dim FightLengthS As Decimal = StoredFightLength * 60
        FightClock = 0
        TotalFightDamage = 0
        LastFSCast = 0
        LastLavaBurst = 0
        LastCLCast = 0
        Dim LustCast As Decimal = 0
        ' Dim (5) makes six slots, 0 through 5, one per damage source listed in the method
        ' comment.
        Dim damage(5) As Integer
        Dim casts(5) As Integer
        ' FLCast is 1 while a Flame Shock DoT counts as running. It drives the tick accounting and
        ' blocks a reapply until the DoT ends.
        Dim FLCast As Integer = 0
        Dim FlameShockUp As Byte = 0
        Dim LastFSTick As Decimal = 0
        Dim HeroismState As Byte = 0
        ' Collects every latency added plus the unused seconds at the end of the fight. It becomes
        ' field 19, shown as time spent doing nothing.
        Dim TotalLatency As Decimal = 0
        Dim StateIsInstant As Byte = 0

        'DEFINE ALL THE THINGS'
        Dim fsavgdamage As Integer = Spells.doFlameShockModel(FlArray(2), CritMult, HitFraction, OathBonus)
        Dim lvbavgdamage As Integer = Spells.doLavaBurstModel(LvBArray(2), CritMult, HitFraction, OathBonus)
        Dim clavgdamage As Integer = Spells.doChainLightningModel(CLArray(2), CritMult, HitFraction, OathBonus, UnrelentingStormBonus)
        Dim lbavgdamage As Integer = Spells.doLightningBoltModel(LBArray(2), CritMult, HitFraction, OathBonus, UnrelentingStormBonus)
        Dim fsdotavgdamage As Integer = Spells.doFlameShockDoTModel(FlArray(3), StoredSpellDmg, CritMult)

        While FightClock <= FightLengthS
            StateIsInstant = 0
            ' Same Heroism state machine as the simulation, except that it also swaps the Flame
            ' Shock duration and tick spacing and writes no records.
            If StoredHeroism = True And (LustCast + 40) < FightClock And HeroismState = 1 Then
                HeroismState = 2
                CurLB = HastedLB
                CurFS = HastedFS
                CurLvB = HastedLvB
                CurCL = HastedCL
                CurFL = HastedFL
                CurFLDoT = HastedFLDoT
            End If
            If StoredHeroism = True And HeroismState = 0 Then
                HeroismState = 1
                CurLB = HastedLBp2
                CurFS = HastedFSp2
                CurLvB = HastedLvBp2
                CurCL = HastedCLp2
                LustCast = FightClock
                CurFL = HastedFLp2
                CurFLDoT = HastedFLDoTp2
            End If
            ' Adds one average tick when the next tick time has passed. With no haste and a cast
            ' at 10, ticks land at 13, 16 and so on, and at most one is counted per pass.
            If FLCast = 1 And (LastFSTick + LastFSCast + CurFLDoT) <= FightClock Then
                casts(5) += 1
                damage(5) += fsdotavgdamage
                LastFSTick = LastFSTick + CurFLDoT
            End If
            ' Ends the DoT once its hasted duration has passed, which lets the next branch reapply
            ' Flame Shock on the same pass.
            If useFlameShock = 1 And (LastFSCast + CurFL) <= FightClock And FLCast = 1 Then
                FLCast = 0
                LastFSTick = 0
            End If
            ' Flame Shock is applied only when no DoT is running and the GCD still fits in the
            ' fight. StateIsInstant marks the cast as instant so the instant latency is added below.
            If useFlameShock = 1 And (LastFSCast = 0 Or (LastFSCast + CurFL) <= FightClock) And FLCast = 0 And (FightClock + CurFS) < FightLengthS Then
                FlameShockUp = 1
                damage(2) += fsavgdamage
                LastFSCast = FightClock
                FightClock = FightClock + CurFS
                casts(2) += 1
                FLCast = 1
                StateIsInstant = 1
            ElseIf useFlameShock = 1 And (LastLavaBurst = 0 Or (LastLavaBurst + 8) <= FightClock) And (FightClock + CurLvB) < FightLengthS Then
                damage(3) += lvbavgdamage
                FightClock = FightClock + CurLvB
                LastLavaBurst = FightClock
                casts(3) += 1
            ElseIf useChainLightning = 1 And (LastCLCast = 0 Or (LastCLCast + Gcd) <= FightClock) And (FightClock + CurCL) < FightLengthS Then
                damage(1) += clavgdamage
                FightClock = FightClock + CurCL
                LastCLCast = FightClock
                casts(1) += 1
            ElseIf (FightClock + CurLB) < FightLengthS Then
                damage(0) += lbavgdamage
                FightClock = FightClock + CurLB
                casts(0) += 1
            End If
            ' The run ends once another Lightning Bolt would reach or overrun the end of the fight.
            ' The leftover seconds count as idle time, and the clock is pinned to the fight length,
            ' so field 0 then equals field 3.
            If FightClock + CurLB >= FightLengthS Then
                TotalLatency += (FightLengthS - FightClock)
                FightClock = FightLengthS
                Exit While
            End If
            ' Flame Shock passes add the instant latency, and every other cast adds the normal
            ' latency. Both also count toward TotalLatency.
            If StateIsInstant = 1 Then
                FightClock = FightClock + StoredInstantLatency
                TotalLatency += StoredInstantLatency
            Else
                FightClock = FightClock + StoredLatency
                TotalLatency += StoredLatency
            End If
        End While
        'THIS CACULATES THE DAMAGE OF LIGHTNING OVERLOAD!
        If TalentsHash("LightOver") <> "0" Then
            ' The proc chance is halved, while the cast count uses the full chance, so each
            ' overload is valued at half an average cast. For example, with 33 percent and 100
            ' bolts dealing 500000, the result is 33 procs and 82500 damage, or 2500 each.
            ' Math.Round uses banker's rounding before the value is stored as Integer.
            Dim ProcChance As Decimal = CInt(TalentsHash("LightOver")) / 200
            damage(4) = Math.Round((damage(0) * ProcChance) + (damage(1) * ProcChance), 0)
            casts(4) = Math.Round((casts(0) * (ProcChance * 2)) + (casts(1) * (ProcChance * 2)), 0)
        End If

        ' Field order: 0 end clock, 1 crit percent, 2 hit fraction, 3 fight seconds, 4 to 6
        ' Lightning Bolt damage, casts and cast time, 7 to 9 the same for Chain Lightning, 10 and
        ' 11 Flame Shock damage and casts, 12 to 14 Lava Burst, 15 and 16 overload, 17 and 18 DoT
        ' damage and ticks, 19 idle seconds.
        rawDamage.Add(FightClock & "," & CritPct & "," & HitFraction & "," & FightLengthS & "," & damage(0) & "," & casts(0) & "," & CurLB & "," & damage(1) & "," & casts(1) & "," & CurCL & "," & damage(2) & "," & casts(2) & "," & damage(3) & "," & casts(3) & "," & CurLvB & "," & damage(4) & "," & casts(4) & "," & damage(5) & "," & casts(5) & "," & TotalLatency)
    End Sub
    ''' <summary>
    ''' The Static Random is created on the first call and shared by every later call. Random.Next
    ''' excludes its upper bound, so high + 1 makes the range inclusive: (1, 100) returns 1 to 100.
    ''' </summary>
    Public Function RandomNumber(ByVal low As Integer, ByVal high As Integer) As Integer
        Static RandomGenerator As New Random
        Return RandomGenerator.Next(low, high + 1)
    End Function
    ''' <summary>
    ''' Adds the Oath points and Winter's Chill, plus Call of Thunder when FS is 0, then compares on
    ''' a 1-to-10000 scale. At 36.5 percent, CP is 3650 and rolls 1 to 3649 crit. Returns 2 for a
    ''' crit and 1 otherwise, the same flag values parseSimulationResults checks for "2".
    ''' </summary>
    Public Function checkForCrit(ByVal critpct As Decimal, ByVal FS As Integer) As Integer
        critpct = critpct + CDec(TalentsHash("EleOath"))
        If FS = 0 Then
            critpct = critpct + (TalentsHash("CallThu") + TalentsHash("Winters"))
        Else
            critpct = critpct + TalentsHash("Winters")
        End If
        Dim CP As Integer = critpct * 100
        Dim returnVal As Integer
        Dim RN As Integer = RandomNumber(1, 10000)
        returnVal = 1
        If RN < CP Then returnVal = 2
        Return returnVal
    End Function
    ''' <summary>
    ''' Divides the cast time by 1 + haste percent, then by the product of the Wrath of Air, Moonkin
    ''' and Heroism factors, and rounds to 2 places away from zero. Example at level 80 with 328
    ''' rating and Wrath of Air: 328 / 32.7899 rounds to 10.003, and 2.0 / 1.10003 / 1.05 = 1.7316,
    ''' which becomes 1.73. extraHaste is extra rating, such as the relic bonus.
    ''' </summary>
    Public Function getHastedCast(ByVal casttime As Object, ByVal heroism As Object, ByVal extraHaste As Object) As Decimal
        Dim WrathFactor As Decimal = 1
        Dim ImpMoonkinFactor As Decimal
        Dim Herofactor As Decimal
        Dim HasteFactor As Decimal
        Dim TotalHasteRating As Object
        Dim TotalHasteFactor As Decimal
        Dim final As Decimal

        'SET WRATH FACTOR'
        If StoredWoACheck = 1 Then WrathFactor = 1.05D

        'SET UP IMPROVED MOONKIN FACTOR'
        ImpMoonkinFactor = 1
        If StoredImpMoon = 1 Then ImpMoonkinFactor = 1.03D

        '---------SET UP HEROISM FACTOR------------ 
        Herofactor = 1
        If heroism = 1 Then Herofactor = 1.3D
        '-------------END HEROISM FACTOR------------

        '------------HASTE PERCENT CALCULATIONS-----------
        HasteFactor = 1
        ' Ratings holds rating per 1 percent haste at each level, so rating divided by it gives a
        ' percent, which is then turned into a 1.xx factor. When both ratings are zero, the factor
        ' stays at 1.
        If StoredHasteRate <> "0" Or extraHaste <> 0 Then
            TotalHasteRating = StoredHasteRate + extraHaste
            HasteFactor = Math.Round((TotalHasteRating / Ratings("Haste" & StoredShamanLevel)), 3)
            HasteFactor = (HasteFactor / 100) + 1
        End If

        ' ------SO CAST HASTE PERCENTAGE IS NOW HasteFactor----------
        TotalHasteFactor = WrathFactor * ImpMoonkinFactor * Herofactor
        final = Math.Round(((casttime / HasteFactor) / TotalHasteFactor), 2, MidpointRounding.AwayFromZero)
        Return final
    End Function
    ''' <summary>
    ''' Works in hit rating. The base miss for mob level offsets 0 to 3 is 4, 5, 6 or 17 percent,
    ''' converted to rating. Draenei, Improved Faerie Fire, Elemental Precision and gear hit rating
    ''' are subtracted, and the rest is converted back to percent. Example at level 80 with offset
    ''' 3, 3 points of each talent and 200 rating: (445.91 − 157.38 − 200) / 26.23 = 3.38. Any other
    ''' offset, or surplus hit, returns 0.
    ''' </summary>
    Public Function getMissPercent() As Decimal
        Dim missfactor As Decimal
        missfactor = 0
        ' Drops the first character of the mob level text and converts the rest to an Integer, so
        ' a text such as "+3" gives 3.
        Dim mobLevel As Integer = StoredMobLevel.Remove(0, 1)
        Dim finalcalc As Decimal = 0
        Dim hitRate As Decimal = Ratings("Hit" & StoredShamanLevel)
        If mobLevel = 0 Then
            missfactor = hitRate * 4
        ElseIf mobLevel = 1 Then
            missfactor = hitRate * 5
        ElseIf mobLevel = 2 Then
            missfactor = hitRate * 6
        ElseIf mobLevel = 3 Then
            missfactor = hitRate * 17
        End If
        If StoredRace = "Draenei" Then missfactor = missfactor - hitRate
        missfactor = missfactor - (TalentsHash("ImpFaFi") * hitRate)
        missfactor = missfactor - (hitRate * TalentsHash("ElePrec"))
        missfactor = missfactor - StoredHitRate
        If missfactor > 0 Then
            finalcalc = Math.Round(missfactor / hitRate, 2)
        Else
            finalcalc = 0
        End If
        Return finalcalc
    End Function
    ''' <summary>
    ''' Uses its own Static Random. The roll is NextDouble rounded to 4 places and scaled to 0–100,
    ''' and the cast misses when the roll exceeds the hit percent: with a miss of 3.38, rolls above
    ''' 96.62 miss. A miss of 0 or less skips the roll entirely. Returns 1 for a hit and 0 for a
    ''' miss.
    ''' </summary>
    Public Function checkForHit(ByVal misspercent As Decimal) As Integer
        Dim returnedVal As Short = 0
        Dim hitpercent As Decimal = 100 - CDec(misspercent)
        If hitpercent < 100 Then
            Static RandomNumberGenerator As New Random
            Dim RN As Decimal = Math.Round(RandomNumberGenerator.NextDouble, 4) * 100
            If RN > hitpercent Then
                returnedVal = 0
            Else
                returnedVal = 1
            End If
        Else
            returnedVal = 1
        End If
        Return returnedVal
    End Function
    ''' <summary>
    ''' Uses one charge per call while clearcasting is active. When the count reaches 0, it clears
    ''' the state and logs record "7". Both values are ByRef, so the caller's counters change. With
    ''' the state at 0 it does nothing.
    ''' </summary>
    Public Sub checkClearcasting(ByRef CLEARCAST As Integer, ByRef clearcastingstate As Integer)
        If clearcastingstate = 1 Then
            CLEARCAST -= 1
            If CLEARCAST = 0 Then
                clearcastingstate = 0
                rawDamage.Add("7")
            End If
        End If
    End Sub
    ''' <summary>
    ''' The checkbox has to match the run that filled rawDamage, because parseModelResults expects
    ''' the 20-field model record at index 0.
    ''' </summary>
    Public Sub parseDamageResults()
        If Form1.doModel.Checked Then
            parseModelResults()
        Else
            parseSimulationResults()
        End If
    End Sub
    ''' <summary>
    ''' Spell and tick records are laid out as code, damage, crit flag, clearcast flag and
    ''' timestamp. The status codes 6, 7, 10, 11, 12 and 13 are single fields. Each record is
    ''' printed to TextBox1 in color, and totals, DPS, crit, hit and uptime are worked out
    ''' afterward.
    ''' </summary>
    Public Sub parseSimulationResults()
        Try
            'PARSE THE RESULTS'
            Dim LBCastsGood As Integer = 0
            Dim OverloadGood As Integer = 0
            Dim LvBCastsGood As Integer = 0
            Dim FSCastsGood As Integer = 0
            Dim CLCastsGood As Integer = 0
            Dim FSDoTGood As Integer = 0
            Dim LightningBoltCrits As Integer = 0
            Dim OverloadCrits As Integer = 0
            Dim LavaBurstCrits As Integer = 0
            Dim FlameShockCrits As Integer = 0
            Dim ChainLightningCrits As Integer = 0
            Dim state As String = ""
            Dim TotalSpells As Integer = 0
            Dim misses As Integer = 0
            Dim clear As Integer = 0
            ' Reads the records in the order they were added, which is the order of the fight.
            For x As Integer = 0 To rawDamage.Count - 1
                Dim TempArr() As String = rawDamage(x).ToString.Split(",")
                Select Case TempArr(0)
                    Case "0"
                        TotalSpells += 1
                        ' A damage of "0" counts as a miss and prints "Woosh!".
                        LBCastsGood += CInt(TempArr(1))
                        Dim tempStamp As Decimal = TempArr(4)
                        Dim Timestamp As String = ""
                        ' The invariant culture keeps the dot as the decimal separator: 12.5
                        ' prints as "[12.500] ".
                        Timestamp = tempStamp.ToString("[####0.000] ", System.Globalization.CultureInfo.InvariantCulture)
                        If TempArr(3) = "1" Then clear += 1
                        If TempArr(2) = "2" Then LightningBoltCrits += 1
                        If TempArr(1) = "0" Then misses += 1
                        Form1.TextBox1.AppendText(Timestamp & "Lightning Bolt: ")
                        With Form1.TextBox1
                            .SelectionColor = Color.Green
                            If TempArr(2) = "2" Then .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Bold)
                            ' This compares text, not numbers, so "0" and an empty field print
                            ' "Woosh!" and any text that sorts after "0" prints as damage.
                            If TempArr(1) > "0" Then .AppendText(TempArr(1)) Else .AppendText("Woosh!")
                            .SelectionColor = Color.Black
                            .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Regular)
                        End With
                        Form1.TextBox1.AppendText(vbNewLine)
                    Case "1"
                        TotalSpells += 1
                        LvBCastsGood += CInt(TempArr(1))
                        Dim tempStamp As Decimal = TempArr(4)
                        Dim Timestamp As String = ""
                        Timestamp = tempStamp.ToString("[####0.000] ", System.Globalization.CultureInfo.InvariantCulture)
                        If TempArr(3) = "1" Then clear += 1
                        If TempArr(2) = "2" Then LavaBurstCrits += 1
                        If TempArr(1) = "0" Then misses += 1
                        Form1.TextBox1.AppendText(Timestamp & "Lava Burst: ")
                        With Form1.TextBox1
                            .SelectionColor = Color.Orange
                            ' The crit check here is numeric, >= 2, where the other spell cases
                            ' compare the text "2".
                            If CDec(TempArr(2)) >= 2 Then .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Bold)
                            If TempArr(1) > "0" Then .AppendText(TempArr(1)) Else .AppendText("Woosh!")
                            .SelectionColor = Color.Black
                            .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Regular)
                        End With
                        Form1.TextBox1.AppendText(vbNewLine)
                    Case "2"
                        TotalSpells += 1
                        FSCastsGood += CInt(TempArr(1))
                        Dim tempStamp As Decimal = TempArr(4)
                        Dim Timestamp As String = ""
                        Timestamp = tempStamp.ToString("[####0.000] ", System.Globalization.CultureInfo.InvariantCulture)
                        If TempArr(3) = "1" Then clear += 1
                        If TempArr(2) = "2" Then FlameShockCrits += 1
                        If TempArr(1) = "0" Then misses += 1
                        Form1.TextBox1.AppendText(Timestamp & "Flame Shock: ")
                        With Form1.TextBox1
                            .SelectionColor = Color.Orange
                            If TempArr(2) = "2" Then .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Bold)
                            If TempArr(1) > "0" Then .AppendText(TempArr(1)) Else .AppendText("Woosh!")
                            .SelectionColor = Color.Black
                            .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Regular)
                        End With
                        Form1.TextBox1.AppendText(vbNewLine)
                    Case "3"
                        TotalSpells += 1
                        CLCastsGood += CInt(TempArr(1))
                        Dim tempStamp As Decimal = TempArr(4)
                        Dim Timestamp As String = ""
                        ' Chain Lightning timestamps use two decimals instead of three.
                        Timestamp = tempStamp.ToString("[####0.00] ", System.Globalization.CultureInfo.InvariantCulture)
                        If TempArr(3) = "1" Then clear += 1
                        If TempArr(2) = "2" Then ChainLightningCrits += 1
                        If TempArr(1) = "0" Then misses += 1
                        Form1.TextBox1.AppendText(Timestamp & "Chain Lightning: ")
                        With Form1.TextBox1
                            .SelectionColor = Color.Green
                            If TempArr(2) = "2" Then .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Bold)
                            If TempArr(1) > "0" Then .AppendText(TempArr(1)) Else .AppendText("Woosh!")
                            .SelectionColor = Color.Black
                            .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Regular)
                        End With
                        Form1.TextBox1.AppendText(vbNewLine)
                    ' Overload records have no timestamp, and they are not counted in TotalSpells,
                    ' misses or clearcast uptime.
                    Case "4"
                        OverloadGood += CInt(TempArr(1))
                        If TempArr(2) = "2" Then OverloadCrits += 1
                        Form1.TextBox1.AppendText("Lighting Overload: ")
                        With Form1.TextBox1
                            .SelectionColor = Color.Green
                            If TempArr(2) = "2" Then .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Bold)
                            If TempArr(1) > "0" Then .AppendText(TempArr(1)) Else .AppendText("Woosh!")
                        End With
                        Form1.TextBox1.AppendText(vbNewLine)
                    ' Ticks add damage but, like overloads, are left out of TotalSpells and the
                    ' crit, hit and uptime rates.
                    Case "5"
                        FSDoTGood += CInt(TempArr(1))
                        Dim tempStamp As Decimal = TempArr(4)
                        Dim Timestamp As String = ""
                        Timestamp = tempStamp.ToString("[####0.000] ", System.Globalization.CultureInfo.InvariantCulture)
                        Form1.TextBox1.AppendText(Timestamp & "Flame Shock DoT: ")
                        With Form1.TextBox1
                            .SelectionColor = Color.Orange
                            If TempArr(2) = "2" Then .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Bold)
                            .AppendText(TempArr(1))
                            .SelectionColor = Color.Black
                            .SelectionFont = New Font(Form1.TextBox1.SelectionFont, FontStyle.Regular)
                        End With
                        Form1.TextBox1.AppendText(vbNewLine)
                    ' Status records only print a colored line and change no totals.
                    Case "6"
                        With Form1.TextBox1
                            .SelectionColor = Color.Blue
                            .AppendText("       Clearcasting Proc!" & vbNewLine)
                        End With
                    Case "7"
                        With Form1.TextBox1
                            .SelectionColor = Color.Red
                            .AppendText("       Clearcasting Faded" & vbNewLine)
                        End With
                    Case "10"
                        With Form1.TextBox1
                            .SelectionColor = Color.Blue
                            .AppendText("       Clearcasting Refreshed" & vbNewLine)
                        End With
                    Case "11"
                        With Form1.TextBox1
                            .SelectionColor = Color.DarkRed
                            .AppendText("       Flame Shock Faded" & vbNewLine)
                        End With
                    Case "12"
                        With Form1.TextBox1
                            .SelectionColor = Color.Blue
                            .AppendText("       Heroism!" & vbNewLine)
                        End With
                    Case "13"
                        With Form1.TextBox1
                            .SelectionColor = Color.Red
                            .AppendText("       Heroism Faded" & vbNewLine)
                        End With
                End Select
            Next
            ' DPS uses the fight length from the form, not the simulated clock. For example,
            ' 1,200,000 damage over 5 minutes gives 4000.
            Dim timeSpent As Decimal = Form1.FightLength.Text * 60
            Form1.DPSforCycle.Text = Math.Round(((LBCastsGood + OverloadGood + LvBCastsGood + CLCastsGood + FSCastsGood + FSDoTGood) / timeSpent), 2)
            ' Crit and hit rates count only direct casts, codes 0 to 3.
            Form1.EffectiveCritRate.Text = Math.Round(((LightningBoltCrits + LavaBurstCrits + ChainLightningCrits + FlameShockCrits) / TotalSpells) * 100, 2) & "%"
            Form1.EffectiveHitRate.Text = Math.Round(((TotalSpells - misses) / TotalSpells) * 100, 2) & "%"
            ' Uptime is rounded as a fraction before scaling: 37 of 120 is 0.3083, which rounds to
            ' 0.31 and prints as 31.
            Dim ClearcastUptime As Decimal = Math.Round((clear / TotalSpells), 2) * 100
            Form1.TextBox1.AppendText(vbNewLine & "Total Spells: " & TotalSpells & vbNewLine)
            Form1.TextBox1.AppendText("Total spells under the effects of Clearcasting: " & clear & " (" & ClearcastUptime & "%)" & vbNewLine)
            'END PARSE THE RESULTS'
        Catch ex As Exception
            Form1.TextBox1.AppendText("Error: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the 20-field record written by doModelRun. Total damage sums fields 4, 7, 10, 12, 15
    ''' and 17, and each spell's share is its damage over that total.
    ''' </summary>
    Public Sub parseModelResults()
        Dim NewArr() As String = Split(rawDamage(0).ToString, ",")
        Dim TotalDamage As Integer = CInt(NewArr(4)) + CInt(NewArr(7)) + CInt(NewArr(10)) + CInt(NewArr(12)) + CInt(NewArr(15)) + CInt(NewArr(17))
        Form1.TextBox1.AppendText("Total damage done: " & TotalDamage & vbNewLine)
        Form1.TextBox1.AppendText("Actual time spent: " & NewArr(0) & " seconds" & vbNewLine)
        Form1.TextBox1.AppendText("Time spent doing nothing: " & NewArr(19) & " seconds" & vbNewLine & vbNewLine)

        ' A damage field of "0" skips that spell's line, which also keeps its average from
        ' dividing by a cast count of 0.
        If NewArr(4) <> "0" Then
            Dim LBTotalDamagePercentage As Double = Math.Round(CInt(NewArr(4)) / TotalDamage * 100, 2)
            Form1.TextBox1.AppendText("Lightning Bolt damage done: " & NewArr(4) & " - " & NewArr(5) & " bolts fired (" & CDbl(NewArr(4)) / CDbl(NewArr(5)) & " dmg avg - " & NewArr(6) & " cast time) (" & LBTotalDamagePercentage & "% of total damage)" & vbNewLine)
        End If
        If NewArr(12) <> "0" Then
            Dim LvBTotalDamagePercentage As Double = Math.Round(CInt(NewArr(12)) / TotalDamage * 100, 2)
            Form1.TextBox1.AppendText("Lava Burst damage done: " & NewArr(12) & " - " & NewArr(13) & " bolts fired (" & CDbl(NewArr(12)) / CDbl(NewArr(13)) & " dmg avg - " & NewArr(14) & " cast time) (" & LvBTotalDamagePercentage & "% of total damage)" & vbNewLine)
        End If
        If NewArr(7) <> "0" Then
            Dim CLTotalDamagePercentage As Double = Math.Round(CInt(NewArr(7)) / TotalDamage * 100, 2)
            Form1.TextBox1.AppendText("Chain Lightning damage done: " & NewArr(7) & " - " & NewArr(8) & " bolts fired (" & CDbl(NewArr(7)) / CDbl(NewArr(8)) & " dmg avg - " & NewArr(9) & " cast time) (" & CLTotalDamagePercentage & "% of total damage)" & vbNewLine)
        End If
        If NewArr(10) <> "0" Then
            Dim FlTotalDamagePercentage As Double = Math.Round(CInt(NewArr(10)) / TotalDamage * 100, 2)
            Form1.TextBox1.AppendText("Flame Shock damage done: " & NewArr(10) & " - " & NewArr(11) & " applications (" & CDbl(NewArr(10)) / CDbl(NewArr(11)) & " dmg avg) (" & FlTotalDamagePercentage & "% of total damage)" & vbNewLine)
        End If
        If NewArr(15) <> "0" Then
            Dim OverloadTotalDamagePercentage As Double = Math.Round(CInt(NewArr(15)) / TotalDamage * 100, 2)
            ' Overload damage and counts come from the estimate in doModelRun, so the average
            ' shown is roughly half of an average Lightning Bolt or Chain Lightning cast.
            Form1.TextBox1.AppendText("Lightning Overload damage done (estimated): " & NewArr(15) & " - " & NewArr(16) & " bolts fired (" & Math.Round(CDbl(NewArr(15)) / CDbl(NewArr(16)), 0) & " dmg avg) (" & OverloadTotalDamagePercentage & "% of total damage)" & vbNewLine)
        End If
        If NewArr(17) <> "0" Then
            Dim FSDoTTotalDamagePercentage As Double = Math.Round(CInt(NewArr(17)) / TotalDamage * 100, 2)
            Form1.TextBox1.AppendText("Flame Shock DoT damage done: " & NewArr(17) & " - " & NewArr(18) & " ticks (" & Math.Round(CDbl(NewArr(17)) / CDbl(NewArr(18)), 0) & " dmg avg) (" & FSDoTTotalDamagePercentage & "% of total damage)" & vbNewLine)
        End If
        Form1.TextBox1.AppendText(vbNewLine)
        ' Divides by field 0, the clock the model reached, and rounds DPS to a whole number.
        Form1.DPSforCycle.Text = Math.Round(((CInt(NewArr(4)) + CInt(NewArr(7)) + CInt(NewArr(10)) + CInt(NewArr(12)) + CInt(NewArr(15)) + CInt(NewArr(17))) / CDbl(NewArr(0))))
        Form1.EffectiveCritRate.Text = (NewArr(1)) & "%"
        ' Field 2 is a fraction, so 0.9662 prints as 96.62%.
        Form1.EffectiveHitRate.Text = CDbl(NewArr(2)) * 100 & "%"
    End Sub
    ''' <summary>
    ''' Gives the same DPS as parseModelResults but unrounded: Math.Round wraps only the damage sum,
    ''' and the quotient is returned as text.
    ''' </summary>
    Public Function parseTenResults()
        Dim ret As String = ""
        Dim tenMainArr() As String = Split(rawDamage(0).ToString, ",")
        ret = Math.Round(CInt(tenMainArr(4)) + CInt(tenMainArr(7)) + CInt(tenMainArr(10)) + CInt(tenMainArr(12)) + CInt(tenMainArr(15)) + CInt(tenMainArr(17))) / (CDbl(tenMainArr(0)))
        Return ret
    End Function
    ''' <summary>
    ''' Seeds the lookup tables that the rest of the module reads through keys made from spell name
    ''' plus level, so StoredShamanLevel must be text from "70" to "80" for a row to be found.
    ''' </summary>
    Public Sub populateVariables()
        Coefficients.Add("LB", 0.714)
        Coefficients.Add("LBOrig", 0.714)
        Coefficients.Add("CL", 0.571)
        Coefficients.Add("CLOrig", 0.571)
        Coefficients.Add("LvB", 0.571)
        Coefficients.Add("LvBOrig", 0.571)
        Coefficients.Add("FS", 0.214)
        Coefficients.Add("FSDoT", 0.1)
        '-------------HASTE RATING CHART------------- 
        Ratings.Add("Haste70", 15.76)
        Ratings.Add("Haste71", 16.96)
        Ratings.Add("Haste72", 18.25)
        Ratings.Add("Haste73", 19.64)
        Ratings.Add("Haste74", 21.13)
        Ratings.Add("Haste75", 22.73)
        Ratings.Add("Haste76", 24.46)
        Ratings.Add("Haste77", 26.32)
        Ratings.Add("Haste78", 28.32)
        Ratings.Add("Haste79", 30.47)
        Ratings.Add("Haste80", 32.7899)
        '-------------HIT RATING CHART------------- 
        Ratings.Add("Hit70", 12.62)
        Ratings.Add("Hit71", 13.57)
        Ratings.Add("Hit72", 14.6)
        Ratings.Add("Hit73", 15.71)
        Ratings.Add("Hit74", 16.9)
        Ratings.Add("Hit75", 18.19)
        Ratings.Add("Hit76", 19.57)
        Ratings.Add("Hit77", 21.06)
        Ratings.Add("Hit78", 22.65)
        Ratings.Add("Hit79", 24.38)
        Ratings.Add("Hit80", 26.23)
        '-------------CRIT RATING CHART------------- 
        Ratings.Add("Crit70", "22.07,0.0125")
        Ratings.Add("Crit71", "23.75,0.0116")
        Ratings.Add("Crit72", "25.55,0.0108")
        Ratings.Add("Crit73", "27.49,0.0101")
        Ratings.Add("Crit74", "29.58,0.0093")
        Ratings.Add("Crit75", "31.83,0.0087")
        Ratings.Add("Crit76", "34.25,0.0081")
        Ratings.Add("Crit77", "36.85,0.0075")
        Ratings.Add("Crit78", "39.65,0.0070")
        Ratings.Add("Crit79", "42.66,0.0065")
        Ratings.Add("Crit80", "45.90,0.0060")
        '-----------INTELLECT------------ 
        Intellect.Add("Draenei", "109,111,113,115,117,119,121,123,125,127,128")
        Intellect.Add("Orc", "105,107,109,111,113,115,117,119,121,123,125")
        Intellect.Add("Tauren", "103,105,107,109,111,113,115,117,119,121,123")
        Intellect.Add("Troll", "104,106,108,110,112,114,116,118,120,122,124")
        '-------------SPELL COST AND DAMAGE CHART------------- 
        Variables.Spells.Add("LB70", "571,652,611")
        Variables.Spells.Add("LB71", "574,655,614")
        Variables.Spells.Add("LB72", "577,659,618")
        Variables.Spells.Add("LB73", "595,679,637")
        Variables.Spells.Add("LB74", "597,682,639")
        Variables.Spells.Add("LB75", "600,685,642")
        Variables.Spells.Add("LB76", "603,689,646")
        Variables.Spells.Add("LB77", "606,692,649")
        Variables.Spells.Add("LB78", "609,695,652")
        Variables.Spells.Add("LB79", "715,815,765")
        Variables.Spells.Add("LB80", "718,819,768")
        Variables.Spells.Add("CL70", "734,838,786")
        Variables.Spells.Add("CL71", "737,842,789")
        Variables.Spells.Add("CL72", "741,846,793")
        Variables.Spells.Add("CL73", "745,850,797")
        Variables.Spells.Add("CL74", "806,920,863")
        Variables.Spells.Add("CL75", "810,924,867")
        Variables.Spells.Add("CL76", "814,929,871")
        Variables.Spells.Add("CL77", "818,933,875")
        Variables.Spells.Add("CL78", "822,938,880")
        Variables.Spells.Add("CL79", "826,943,884")
        Variables.Spells.Add("CL80", "973,1111,1042")
        Variables.Spells.Add("LvB75", "1012,1290,1151")
        Variables.Spells.Add("LvB76", "1017,1296,1156")
        Variables.Spells.Add("LvB77", "1022,1302,1162")
        Variables.Spells.Add("LvB78", "1027,1309,1168")
        Variables.Spells.Add("LvB79", "1032,1315,1173")
        Variables.Spells.Add("LvB80", "1192,1518,1355")
        Variables.Spells.Add("FS70", "377,377,377,1038")
        Variables.Spells.Add("FS71", "378,378,378,1038")
        Variables.Spells.Add("FS72", "380,380,380,1038")
        Variables.Spells.Add("FS73", "382,382,382,1038")
        Variables.Spells.Add("FS74", "384,384,384,1038")
        Variables.Spells.Add("FS75", "425,425,425,1176")
        Variables.Spells.Add("FS76", "427,427,427,1176")
        Variables.Spells.Add("FS77", "429,429,429,1176")
        Variables.Spells.Add("FS78", "431,431,431,1176")
        Variables.Spells.Add("FS79", "433,433,433,1176")
        Variables.Spells.Add("FS80", "500,500,500,1374")
        ' FLT rows hold one value each. Nothing in this module reads them.
        Variables.Spells.Add("FLT70", "96")
        Variables.Spells.Add("FLT71", "157")
        Variables.Spells.Add("FLT72", "157")
        Variables.Spells.Add("FLT73", "157")
        Variables.Spells.Add("FLT74", "157")
        Variables.Spells.Add("FLT75", "157")
        Variables.Spells.Add("FLT76", "186")
        Variables.Spells.Add("FLT77", "186")
        Variables.Spells.Add("FLT78", "186")
        Variables.Spells.Add("FLT79", "186")
        Variables.Spells.Add("FLT80", "211")
        '---------TOTEMS LOADED INTO ARRAY---------
        TotemHash.Add("TOW70", "140")
        TotemHash.Add("TOW80", "280")
        TotemHash.Add("WOA", "5")
        '-------------TALENTS LOADED INTO ARRAY---------
        TalentsHash.Add("Concuss", "1.0")
        TalentsHash.Add("CallFla", "0.0")
        TalentsHash.Add("EleFury", "1.0")
        TalentsHash.Add("CallThu", "0")
        TalentsHash.Add("ElePrec", "0")
        TalentsHash.Add("EleOath", "0")
        TalentsHash.Add("LavaFlo", "0.0")
        TalentsHash.Add("ThuStri", "0")
        TalentsHash.Add("CurseOE", "0.0")
        TalentsHash.Add("Winters", "0")
        TalentsHash.Add("ImpFaFi", "0")
    End Sub
    ''' <summary>
    ''' Copies the character settings into stored fields. Latency inputs are milliseconds and are
    ''' stored as seconds: 150 becomes 0.15.
    ''' </summary>
    Public Sub moveToStorageChar()
        CYCLE = Form1.CycleSelect.Text
        StoredFightLength = Form1.FightLength.Text
        StoredMobLevel = Form1.MobLevel.Text
        StoredShamanLevel = Form1.ShamanLevel.Text
        StoredRace = Form1.RaceSelect.Text
        If Form1.WrathofAir.Checked = True Then StoredWoACheck = 1 Else StoredWoACheck = 0
        If Form1.ImpMoonkinAura.Checked = True Then StoredImpMoon = 1 Else StoredImpMoon = 0
        StoredClearcastUp = Form1.ClearcastUptime.Text
        StoredLatency = CDec(Form1.Latency.Text) / 1000
        StoredInstantLatency = CDec(Form1.instaLatency.Text) / 1000
    End Sub
    Public Sub moveToStorageStats()
        StoredSpellDmg = Form1.SpellPower.Text
        ' Adds the crit shown in the label to the typed crit percent. CInt rounds the label value
        ' to a whole number first: 20.5 + 5 = 25.5.
        StoredCritPerc = CDec(Form1.CritPercent.Text) + CInt(Form1.AddCritLabel.Text)
        StoredHitRate = Form1.HitRating.Text
        StoredHasteRate = CDec(Form1.HasteRating.Text)
    End Sub
    ''' <summary>
    ''' Maps numeric slot ids to slot names. Ids without a case, such as 15 or 18, come back
    ''' unchanged.
    ''' </summary>
    Public Function getSlotName(ByVal id As String) As String
        Dim ret As String = id
        Select Case id
            Case "1"
                ret = "Head"
            Case "2"
                ret = "Neck"
            Case "3"
                ret = "Shoulders"
            Case "4"
                ret = "Shirt"
            Case "5"
                ret = "Chest"
            Case "6"
                ret = "Waist"
            Case "7"
                ret = "Legs"
            Case "8"
                ret = "Feet"
            Case "9"
                ret = "Wrist"
            Case "10"
                ret = "Hands"
            Case "11"
                ret = "Finger"
            Case "12"
                ret = "Trinket"
            Case "13"
                ret = "OneHanded"
            Case "14"
                ret = "Shield"
            Case "16"
                ret = "Back"
            Case "17"
                ret = "TwoHanded"
            Case "19"
                ret = "Tabard"
            Case "21"
                ret = "MainHand"
            Case "23"
                ret = "OffHand"
            Case "28"
                ret = "Relic"
        End Select
        Return ret
    End Function
    ''' <summary>
    ''' Maps slot names back to ids. "Shoulder" and "Shoulders" both give 3, and getSlotName turns 3
    ''' into "Shoulders". Unlisted names come back unchanged.
    ''' </summary>
    Public Function getSlotID(ByVal slot As String) As String
        Dim ret As String = slot
        Select Case slot
            Case "Head"
                ret = "1"
            Case "Neck"
                ret = "2"
            Case "Shoulders"
                ret = "3"
            Case "Shoulder"
                ret = "3"
            Case "Shirt"
                ret = "4"
            Case "Chest"
                ret = "5"
            Case "Waist"
                ret = "6"
            Case "Legs"
                ret = "7"
            Case "Feet"
                ret = "8"
            Case "Wrist"
                ret = "9"
            Case "Hands"
                ret = "10"
            Case "Finger"
                ret = "11"
            Case "Trinket"
                ret = "12"
            Case "OneHanded"
                ret = "13"
            Case "Shield"
                ret = "14"
            Case "Back"
                ret = "16"
            Case "TwoHanded"
                ret = "17"
            Case "Tabard"
                ret = "19"
            Case "MainHand"
                ret = "21"
            Case "OffHand"
                ret = "23"
            Case "Relic"
                ret = "28"
        End Select
        Return ret
    End Function
End Module
