' A Windows form that loads its data tables at startup and then runs three background workers. The
' first does a model run or a simulation run, the second imports a character from the Armory, and
' the third reruns the model four times to measure a DPS change. Button handlers check inputs with
' checkValues and call preRunTasks before starting the run and ten-point workers. The Armory
' import reads charName, charRealm and charZone, which are set before that worker starts. The
' workers write Stored fields and result data, and each completion handler reads them back on the
' UI thread.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setup and the directory check run before the four data loads, and "US" is preselected so
        ' an import has a zone even if the user never picks one.
        populateVariables()
        CheckDirs()
        loadGearData()
        loadEnchantData()
        loadGemData()
        loadSocketBonusData()
        ZoneSelect.SelectedItem = "US"
    End Sub

    Private Sub FireButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FireButton.Click
        ' When checkValues fails, no run starts and the form's state is left as it was.
        Dim Verdict As Boolean = checkValues()
        If Verdict = True Then
            preRunTasks()
            ' The ten-point figures come only from the model, so the update button is offered only
            ' once a model run has completed.
            TenBoxUpdate.Enabled = False
            BGWork.RunWorkerAsync()
        End If
    End Sub

    Private Sub ClearButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        TextBox1.Clear()
    End Sub

    Private Sub ImportButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImportButton.Click
        If CharSelect.Text <> "" And RealmSelect.Text <> "" Then
            ' Name, realm and zone are copied from the controls here on the UI thread, and the
            ' import works only from these copies. Only name and realm must be non-empty, so the
            ' zone may be blank.
            charName = CharSelect.Text
            charRealm = RealmSelect.Text
            charZone = ZoneSelect.Text
            SSLabel.Text = "Importing from Armory.  Please wait."
            ' Marquee style shows activity without a percentage; Armory_RunWorkerCompleted sets
            ' the bar back to continuous at zero.
            ToolStripProgressBar1.Style = ProgressBarStyle.Marquee
            ArmoryWorker.RunWorkerAsync()
        End If
    End Sub

    Private Sub TenBoxUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TenBoxUpdate.Click
        Dim Verdict As Boolean = checkValues()
        If Verdict = True Then
            ' Disabling the button before the worker starts keeps the four-run pass from being
            ' started twice.
            TenBoxUpdate.Enabled = False
            preRunTasks()
            TenBoxWorker.RunWorkerAsync()
        End If
    End Sub

#Region "Background worker functions"

    Private Sub BGWork_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BGWork.DoWork
        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        If Me.doModel.Checked = True Then
            doModelRun()
        Else
            doSimulationRun()
        End If
        ' updateReceived returns an empty string, so e.Result carries nothing the completion
        ' handler uses.
        e.Result = updateReceived(worker, e)
    End Sub

    Private Function updateReceived(ByVal worker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs) As String
        Dim r As String = ""
        ' Progress 100 is reported in both branches. When cancellation is pending, e.Cancel sends
        ' the completion handler into its Cancelled branch.
        If worker.CancellationPending = True Then
            worker.ReportProgress(100)
            e.Cancel = True
        Else
            worker.ReportProgress(100)
        End If
        Return r
    End Function

    Private Sub BGWork_Progress(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BGWork.ProgressChanged
    End Sub

    Private Sub BGWork_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGWork.RunWorkerCompleted
        ' An exception thrown in DoWork arrives here as e.Error and is written to the results box
        ' in place of the figures.
        If Not (e.Error Is Nothing) Then
            TextBox1.AppendText("There was an error in the operation:" & ControlChars.NewLine + e.Error.ToString)
        ElseIf e.Cancelled = True Then
            TextBox1.AppendText("Operation canceled.")
        Else
            parseDamageResults()

            TextBox1.AppendText(doLightningBoltStat())
            TextBox1.AppendText(doLavaBurstStat)
            TextBox1.AppendText(ControlChars.NewLine)
            updateCompareBoxes()
            ' doModel is read at completion, so a box toggled during the run decides whether the
            ' button comes back.
            If Me.doModel.Checked = True Then TenBoxUpdate.Enabled = True
        End If
    End Sub


#End Region

    Private Sub ArmoryWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ArmoryWorker.DoWork
        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        doArmoryImport(charName, charRealm, charZone)
        e.Result = ArmoryUpdate(worker, e)
    End Sub

    Private Function ArmoryUpdate(ByVal worker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs) As String
        Dim r As String = ""
        If worker.CancellationPending = True Then
            e.Cancel = True
            r = "Operation canceled."
        Else
            r = "Operation finished."
        End If
        Return r
    End Function

    Private Sub Armory_Progress(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles ArmoryWorker.ProgressChanged
        ' Increment adds the reported amount to the bar's current value rather than setting it.
        ToolStripProgressBar1.Increment(e.ProgressPercentage)
    End Sub

    Private Sub Armory_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ArmoryWorker.RunWorkerCompleted
        Try
            If Not (e.Error Is Nothing) Then
                MessageBox.Show("There was an error importing Armory data.")
                TextBox1.AppendText(e.Error.ToString & ControlChars.NewLine)
            ElseIf e.Cancelled = True Then
                MessageBox.Show("Armory import canceled.")
            Else
                ' On success the status label shows the worker's result string, "Operation
                ' finished."
                SSLabel.Text = e.Result.ToString
            End If
            ' These steps sit outside the If, so they also run after an error or a cancel. Any
            ' exception they throw goes to the Catch below.
            ShamanLevel.Text = StoredShamanLevel
            RaceSelect.Text = StoredRace
            parseTalents()
            parseGear()
            processGearInfo()
            updateRatings()

            updateGemBoxes()
            MessageBox.Show("Import complete.")
        Catch ex As Exception
            MessageBox.Show("Armory import error: " & ex.Message)
        Finally
            ' Finally restores the bar whether the import succeeded, failed or threw.
            ToolStripProgressBar1.Style = ProgressBarStyle.Continuous
            ToolStripProgressBar1.Value = 0
        End Try
    End Sub

    Private Sub TenBoxWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles TenBoxWorker.DoWork
        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)

        Dim RaisedDPS As Integer = 0
        ' Each of the four blocks raises one stored stat, runs the model, subtracts DPSforCycle
        ' and restores the stat, so each block sees the others at their original values. For
        ' example, a base of 1500 and a raised run of 1512 store 12.
        StoredSpellDmg = StoredSpellDmg + 10
        doModelRun()
        RaisedDPS = parseTenResults()
        ' Emptied after each parse so the next of the four runs starts with it empty.
        rawDamage.Clear()
        ' CInt throws if DPSforCycle does not hold numeric text, and that exception reaches
        ' TenBox_RunWorkerCompleted as e.Error.
        StoredTenSPBox = RaisedDPS - CInt(Me.DPSforCycle.Text)
        StoredSpellDmg = StoredSpellDmg - 10

        StoredHitRate = StoredHitRate + 10
        doModelRun()
        RaisedDPS = parseTenResults()
        rawDamage.Clear()
        StoredTenHitBox = RaisedDPS - CInt(Me.DPSforCycle.Text)
        StoredHitRate = StoredHitRate - 10

        StoredHasteRate = StoredHasteRate + 10
        doModelRun()
        RaisedDPS = parseTenResults()
        rawDamage.Clear()
        StoredTenHasteBox = RaisedDPS - CInt(Me.DPSforCycle.Text)
        StoredHasteRate = StoredHasteRate - 10

        ' Crit is raised by a percentage, not a flat 10: 10 is divided by the first
        ' comma-separated field of the Ratings entry for the current level. If that field is 20,
        ' StoredCritPerc rises by 0.5 and is lowered by the same amount afterwards.
        Dim line As String() = Split(Ratings("Crit" & StoredShamanLevel), ",")
        Dim perc As Decimal = (10 / CDec(line(0)))
        StoredCritPerc = StoredCritPerc + perc
        doModelRun()
        RaisedDPS = parseTenResults()
        rawDamage.Clear()
        StoredTenCritBox = RaisedDPS - CInt(Me.DPSforCycle.Text)
        StoredCritPerc = StoredCritPerc - perc

        e.Result = updateReceived(worker, e)

    End Sub

    ''' <summary>
    ''' Fills the four boxes from the values the worker stored, or reports the worker's error in
    ''' the results, then enables the update button again.
    ''' </summary>
    Private Sub TenBox_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles TenBoxWorker.RunWorkerCompleted
        If Not (e.Error Is Nothing) Then
            TextBox1.AppendText("There was an error in the operation:" & ControlChars.NewLine + e.Error.ToString)
        Else
            ' The worker wrote these fields on its own thread, and the text boxes are filled here
            ' on the UI thread only after it has finished.
            Me.TenSPBox.Text = StoredTenSPBox.ToString
            Me.TenHitBox.Text = StoredTenHitBox.ToString
            Me.TenCritBox.Text = StoredTenCritBox.ToString
            Me.TenHasteBox.Text = StoredTenHasteBox.ToString
        End If
        Me.TenBoxUpdate.Enabled = True
    End Sub

End Class
