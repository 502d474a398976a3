Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's windows on one thread of their own, starts the program afresh on a copy of
''' the shipped Data, and answers the dialogs that its handlers open.
''' </summary>
Public Module Ui
    Private ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private UiThread As Thread
    ''' <summary>What each dialog that opens is handed to; Nothing closes it.</summary>
    Public Answer As Action(Of Form)
    ''' <summary>The texts of the message boxes, and the titles of other dialogs, in the order shown.</summary>
    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly Answered As New List(Of Form)

    Public Sub Run(ByVal action As Action)
        If UiThread Is Nothing Then
            UiThread = New Thread(AddressOf Pump) With {.IsBackground = True}
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.Start()
        End If
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim
        Work.Add(Sub()
                     Try
                         action()
                     Catch ex As Exception
                         failure = ex
                     End Try
                     done.Set()
                 End Sub)
        If Not done.Wait(120000) Then Throw New TimeoutException("The UI thread did not finish.")
        If failure IsNot Nothing Then Throw New Exception(failure.ToString, failure)
    End Sub

    Private Sub Pump()
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, AddressOf AnswerDialogs
        timer.Start()
        For Each action As Action In Work.GetConsumingEnumerable
            action()
        Next
    End Sub

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not dialog.Modal OrElse Not dialog.Visible OrElse Answered.Contains(dialog) Then Continue For
            Answered.Add(dialog)
            ' A dialog that closes may be shown again, as the open file dialog is.
            AddHandler dialog.VisibleChanged, Sub() Answered.Remove(dialog)
            Dim text As FieldInfo = dialog.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Shown.Add(If(text Is Nothing, dialog.Text, CStr(text.GetValue(dialog))))
            ' Answered from the dialog's own loop, so that the timer goes on for the dialogs it opens.
            Dim act As Action(Of Form) = If(Answer Is Nothing OrElse text IsNot Nothing, Sub(d) d.Close(), Answer)
            dialog.BeginInvoke(act, dialog)
        Next
    End Sub

    ''' <summary>
    ''' Starts the program as its start does, in a new folder that holds a copy of the shipped Data,
    ''' and returns the main window once it is loaded. A prepare action may change that Data first.
    ''' </summary>
    Public Function Start(Optional ByVal prepare As Action = Nothing) As Form1
        Dim folder As String = Path.Combine(Path.GetTempPath, "elemental2-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "Data"))
        For Each file As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data"))
            IO.File.Copy(file, Path.Combine(folder, "Data", Path.GetFileName(file)))
        Next
        Environment.CurrentDirectory = folder
        If prepare IsNot Nothing Then prepare()
        For Each field As FieldInfo In GetType(Variables).GetFields
            If TypeOf field.GetValue(Nothing) Is Hashtable Then DirectCast(field.GetValue(Nothing), Hashtable).Clear()
            If field.Name.EndsWith("FromGear") Then field.SetValue(Nothing, 0)
        Next
        rawGear.Clear()
        PrevDPS = 0
        Answer = Nothing
        Shown.Clear()
        Elemental2.My.MyProject.Forms.Form1 = Nothing

        Dim app As New Elemental2.My.MyApplication
        app.GetType.GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Dim main As Form1 = app.GetType.GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app)
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Points the item database and the Armory of both zones at the stand-ins in stubs/.</summary>
    Public Sub UseStubs()
        Dim stubs As String = New Uri(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "stubs")).AbsoluteUri
        Armory.ItemDatabaseAddress = stubs & "/itemdb/{0}.xml"
        Armory.ArmoryAddress("US") = stubs & "/armory/US/{1}/{0}.xml"
        Armory.ArmoryAddress("EU") = stubs & "/armory/EU/{1}/{0}.xml"
    End Sub

    ''' <summary>Answers an open file dialog with this file, as a user types it and clicks Open.</summary>
    Public Sub PickFile(ByVal dialog As FileDialog, ByVal file As String)
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog), ComboBox).Text = Path.GetFullPath(file)
        CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dialog), Button).PerformClick()
    End Sub

    ''' <summary>Cancels an open file dialog, as a user clicks Cancel.</summary>
    Public Sub CancelFile(ByVal dialog As FileDialog)
        CType(GetType(FileDialog).GetField("cancelButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), Button).PerformClick()
    End Sub

    ''' <summary>Lets the window work until the condition holds.</summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim deadline As Date = Now.AddMinutes(2)
        While Not condition()
            If Now > deadline Then Throw New TimeoutException("The window did not get there.")
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub
End Module
