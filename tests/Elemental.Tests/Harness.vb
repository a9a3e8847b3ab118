Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts a new Form1 for each test, from a fresh copy of the shipped Data folder, and answers
''' the dialogs that the program opens while a test runs.
''' </summary>
Friend Module Harness

    Public Messages As New List(Of String)
    Private stubListener As Net.HttpListener
    Private stubPort As Integer = 18080

    Public ReadOnly Property Main As Form1
        Get
            Return Global.Elemental.My.MyProject.Forms.Form1
        End Get
    End Property

    Public Function StartForm() As Form1
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Global.Elemental.My.MyProject.Forms.Form1 = Nothing
        resetModules()
        Messages.Clear()
        If stubListener Is Nothing Then stubListener = Global.Stub.StubServer.Start(stubPort)
        Global.Elemental.My.Settings("ArmoryUS") = "http://127.0.0.1:" & stubPort & "/"
        Global.Elemental.My.Settings("ItemDatabase") = "http://127.0.0.1:" & stubPort & "/"

        Dim shipped As String = Path.Combine(Path.GetDirectoryName(GetType(Form1).Assembly.Location), "Data")
        Dim folder As String = Path.Combine(Path.GetTempPath(), "elemental-tests", Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "Data"))
        For Each file As String In Directory.GetFiles(shipped)
            IO.File.Copy(file, Path.Combine(folder, "Data", Path.GetFileName(file)))
        Next
        Environment.CurrentDirectory = folder

        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    Private Sub resetModules()
        clearItemArrays()
        For Each table As Hashtable In {SocketBonus_Id, SocketBonus_Name, CurrentGear, CurrentGems, CurrentEnchants, GearSetHash, Coefficients, Variables.Spells, Ratings, Intellect, TalentsHash, TotemHash}
            table.Clear()
        Next
        rawDamage.Clear()
        rawGear.Clear()
        rawTalents = ""
        rawGlyphs = ""
        PrevDPS = 0
        PrevCrit = 0
        PrevHit = 0
        LoadDisable = False
        StoredGoLBCheck = 0
        StoredGoLvBCheck = 0
    End Sub

    ''' <summary>Level 80 Draenei on the Combat tab's defaults, without Flametongue Weapon.</summary>
    Public Sub EnterStats(ByVal form As Form1)
        form.ShamanLevel.Text = "80"
        form.RaceSelect.Text = "Draenei"
        form.FlameTongueWeapon.Checked = False
    End Sub

    Public Sub Pick(ByVal combo As ComboBox, ByVal name As String)
        combo.SelectedIndex = combo.Items.IndexOf(name)
    End Sub

    Public Sub WaitFor(ByVal worker As ComponentModel.BackgroundWorker)
        Dim until As Date = Now.AddSeconds(60)
        Do While worker.IsBusy And Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs action while a timer answers what it opens: a message box is closed and its text kept
    ''' in Messages; any other new form goes to the next of answers, and is closed when none is left.
    ''' </summary>
    Public Sub WithDialogs(ByVal action As Action, ByVal ParamArray answers() As Action(Of Form))
        Dim queue As New Queue(Of Action(Of Form))(answers)
        Dim seen As New HashSet(Of Form)
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each open As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                       If open IsNot Main AndAlso open.Visible AndAlso seen.Add(open) Then
                                           Dim text As FieldInfo = open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                           If text IsNot Nothing Then
                                               Messages.Add(CStr(text.GetValue(open)))
                                               open.Close()
                                           ElseIf queue.Count > 0 Then
                                               ' Run from the dialog's own loop, so that the timer
                                               ' goes on answering what the answer opens.
                                               Dim answer As Action(Of Form) = queue.Dequeue()
                                               open.BeginInvoke(New Action(Sub() answer(open)))
                                           Else
                                               open.Close()
                                           End If
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
            ' Mono's finalizer of an undisposed dialog can bring the whole process down.
            For Each dialog As Form In seen
                dialog.Dispose()
            Next
        End Try
    End Sub

    ''' <summary>Types a path into Mono's file dialog and presses its Open button.</summary>
    Public Sub ChooseFile(ByVal dialog As FileDialog, ByVal file As String)
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog), ComboBox).Text = file
        CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dialog), Button).PerformClick()
    End Sub

    End Module
