' Form event handlers that load lookup data at startup and hand long jobs to background workers
' while the form stays responsive. A main run (model or simulation) goes to BGWork, an Armory
' import to ArmoryWorker, and the ten-second box update to TenBoxWorker. Each button gathers or
' checks its inputs on the UI thread before it starts its worker. The BGWork handlers then show
' progress in the status label and, once the run completes, parse results into TextBox1.
Imports System.ComponentModel
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LoadDisable stays True through every loading step and the zone selection, and is cleared
        ' only at the end. If any step throws, it is left True.
        LoadDisable = True
        populateVariables()
        CheckDirs()
        NoneOption()
        loadGearData()
        loadEnchantData()
        loadGemData()
        loadSocketBonusData()
        ZoneSelect.SelectedItem = "US"
        LoadDisable = False
    End Sub

    Private Sub FireButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FireButton.Click
        ' And, not AndAlso, so sanityCheck runs even when checkValues fails.
        If checkValues() And sanityCheck() Then
            ' FireButton is re-enabled only in BGWork_RunWorkerCompleted, on every outcome, which
            ' keeps one main run at a time.
            FireButton.Enabled = False
            SSLabel.Text = "Executing run..."
            Cursor = Cursors.WaitCursor
            ' Gear processing, rating updates and pre-run tasks finish on the UI thread, in this
            ' order, before the worker starts.
            Armory.processGearInfo()
            updateRatings()
            preRunTasks()
            BGWork.RunWorkerAsync()
            ' The ten-second box button is offered only after a model run.
            If doModel.Checked = True Then
                TenBoxUpdate.Enabled = True
            Else
                TenBoxUpdate.Enabled = False
            End If
        End If
    End Sub

    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        TextBox1.Clear()
    End Sub

#Region "Import from Armory"
    Private Sub ImportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportButton.Click
        ' Character and realm must be non-empty. Zone is passed as it stands. A click while an
        ' import runs does nothing.
        If CharSelect.Text <> "" And RealmSelect.Text <> "" And Not ArmoryWorker.IsBusy Then
            charName = CharSelect.Text
            charRealm = RealmSelect.Text
            charZone = ZoneSelect.Text
            SSLabel.Text = "Importing from Armory.  Please wait."
            ArmoryWorker.RunWorkerAsync()
        End If
    End Sub
#End Region

#Region "Do ten-second box"
    Private Sub TenBoxUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles TenBoxUpdate.Click
        If checkValues() And sanityCheck() Then
            TenBoxUpdate.Enabled = False
            preRunTasks()
            TenBoxWorker.RunWorkerAsync()
        End If
    End Sub
#End Region

#Region "Background Worker"
    Private Sub BGWork_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BGWork.DoWork
        Dim worker As BackgroundWorker = DirectCast(sender, BackgroundWorker)
        ' The checkbox decides the kind of run. Both paths receive the worker so they can report
        ' progress.
        If doModel.Checked = True Then
            doModelRun(worker)
        Else
            doSimulationRun(worker)
        End If
        ' updateReceived always returns an empty string and always reports 100 percent. It sets
        ' e.Cancel only when cancellation is pending, which sends RunWorkerCompleted to its
        ' canceled branch.
        e.Result = updateReceived(worker, e)
    End Sub
    Private Function updateReceived(ByVal worker As BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs) As String
        Dim result As String = ""
        If worker.CancellationPending = True Then
            worker.ReportProgress(100)
            e.Cancel = True
        Else
            worker.ReportProgress(100)
        End If
        Return result
    End Function
    Private Sub BGWork_Progress(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BGWork.ProgressChanged
        Dim stateString As String = ""
        If e.UserState IsNot Nothing Then
            stateString = e.UserState.ToString()
        End If
        ' A report with no UserState shows the label text with nothing after it.
        SSLabel.Text = "Current time: " & stateString
    End Sub
    Private Sub BGWork_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGWork.RunWorkerCompleted
        ' Error is checked before cancellation. Each branch restores the cursor and the button.
        If e.Error IsNot Nothing Then
            TextBox1.AppendText("There was an error in the operation:" & ControlChars.NewLine & e.Error.ToString())
            Cursor = Cursors.Arrow
            FireButton.Enabled = True
        ElseIf e.Cancelled = True Then
            TextBox1.AppendText("Operation canceled.")
            Cursor = Cursors.Arrow
            FireButton.Enabled = True
        Else
            SSLabel.Text = "Parsing damage results..."
            ' Results are parsed before the two stat texts and the compare boxes read them.
            parseDamageResults()
            TextBox1.AppendText(doLightningBoltStat())
            TextBox1.AppendText(doLavaBurstStat())
            TextBox1.AppendText(ControlChars.NewLine)
            updateCompareBoxes()
            Cursor = Cursors.Arrow
            FireButton.Enabled = True
            SSLabel.Text = "Done."
        End If
    End Sub
#End Region

#Region "Armory Worker"
    Private Sub ArmoryWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ArmoryWorker.DoWork
        Dim worker As BackgroundWorker = DirectCast(sender, BackgroundWorker)
        ' The worker reads the fields captured in ImportButton_Click, not the controls.
        Armory.doArmoryImport(charName, charRealm, charZone, worker)
        e.Result = ArmoryUpdate(worker, e)
    End Sub

#End Region

End Class
