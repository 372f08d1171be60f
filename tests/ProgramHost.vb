Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Linq
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs ReceiptWare through its own start, frmNewSplash.Main, on one thread, and lets the tests act
''' on its forms on that thread. Message boxes and dialogs the program opens are handed to the test
''' to answer; none is left open.
''' </summary>
Friend Module ProgramHost

    Private mUiThread As Thread
    Private mMain As frmMain
    Private mRegistry As String
    Private ReadOnly mThrown As New List(Of Exception)

    ''' <summary>The folder the program runs from (its stand-ins and files lie there).</summary>
    Friend ReadOnly Property ProgramFolder As String
        Get
            Return Path.GetDirectoryName(GetType(frmMain).Assembly.Location)
        End Get
    End Property

    ''' <summary>Starts the program, unless it runs, and returns its shown main window.</summary>
    Friend Function Main() As frmMain
        If mUiThread Is Nothing OrElse Not mUiThread.IsAlive Then Start()
        Return mMain
    End Function

    ''' <summary>Ends the program if it runs and starts it again, with these command line arguments.</summary>
    Friend Function Restart(ParamArray ByVal arguments As String()) As frmMain
        If mUiThread IsNot Nothing AndAlso mUiThread.IsAlive Then
            Run(Sub() Application.Exit())
            mUiThread.Join()
        End If
        Start(arguments)
        Return mMain
    End Function

    ''' <summary>Whether the program's own start thread has ended, as the process would.</summary>
    Friend Function Ended(ByVal seconds As Integer) As Boolean
        Return mUiThread.Join(seconds * 1000)
    End Function

    ''' <summary>Mono's own: sets the arguments the process reports as its command line.</summary>
    <DllImport("__Internal")>
    Private Function mono_runtime_set_main_args(ByVal argc As Integer, ByVal argv As String()) As Integer
    End Function

    Friend Sub Start(ParamArray ByVal arguments As String())
        ' The program reads its arguments from the process's command line, which here is the test
        ' runner's: it is given the program's own, as "ReceiptWare.exe arguments" would have.
        Dim commandLine As String() = {Path.Combine(ProgramFolder, "ReceiptWare.exe")}.Concat(arguments).ToArray()
        mono_runtime_set_main_args(commandLine.Length, commandLine)
        If mRegistry Is Nothing Then
            ' Mono keeps the registry in files; each test run gets its own.
            mRegistry = Path.Combine(Path.GetTempPath(), "rw-registry-" & Guid.NewGuid().ToString("N"))
            Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", mRegistry)
            ' Mono's own handler would print an exception the program does not catch and end the
            ' program unseen: it is kept here, and Run fails the test it happens in with it.
            AddHandler Application.ThreadException, Sub(sender, e)
                                                        SyncLock mThrown : mThrown.Add(e.Exception) : End SyncLock
                                                    End Sub
        End If
        mMain = Nothing
        ' A new process starts with no forms; after an earlier run in this one ended, its
        ' disposed default forms are let go the same way.
        If mUiThread IsNot Nothing Then
            frmNewSplash.DefInstance = Nothing
            frmMain.DefInstance = Nothing
            frmReceiptPreview.DefInstance = Nothing
            frmCSG.DefInstance = Nothing
            If formDateTimeFormat.IsDisposed Then formDateTimeFormat = New frmDateTimeFormat
        End If
        mUiThread = New Thread(AddressOf frmNewSplash.Main)
        mUiThread.SetApartmentState(ApartmentState.STA)
        mUiThread.IsBackground = True
        mUiThread.Start()
        Dim deadline As Date = Now.AddSeconds(60)
        Do
            Dim main As frmMain = OpenForms().OfType(Of frmMain)().FirstOrDefault(Function(f) f.Visible)
            If main IsNot Nothing AndAlso OpenForms().OfType(Of frmReceiptPreview)().Any(Function(f) f.Visible) Then
                mMain = main
                Exit Do
            End If
            If Now > deadline OrElse Not mUiThread.IsAlive Then Throw New TimeoutException("the main window did not open: " & String.Join(", ", OpenForms().Select(Function(f) f.GetType().Name & "/" & f.Visible & "/" & MessageText(f))) & " alive=" & mUiThread.IsAlive)
            Thread.Sleep(100)
        Loop
        ' Returns once the start has finished its work on the program's thread.
        Run(Sub()
            End Sub)
    End Sub

    Friend Function OpenForms() As List(Of Form)
        Do
            Try
                Return Application.OpenForms.Cast(Of Form)().ToList()
            Catch ex As InvalidOperationException
                ' the program's thread changed the list meanwhile
            End Try
        Loop
    End Function

    ''' <summary>
    ''' Runs action on the program's thread. Every modal window it opens meanwhile (a message box, a
    ''' file dialog, a dialog of the program) is given to answer on that thread, which must close
    ''' it; without answer, message boxes are answered with their first button. Returns the texts of
    ''' the message boxes shown; an exception the program did not catch meanwhile fails the test.
    ''' </summary>
    Friend Function Run(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Dim before As List(Of Form) = OpenForms()
        Dim answered As New HashSet(Of Form)
        Dim result As IAsyncResult = mMain.BeginInvoke(action)
        Dim deadline As Date = Now.AddSeconds(90)
        Do Until result.IsCompleted
            Dim dialog As Form = OpenForms().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not before.Contains(f) AndAlso Not answered.Contains(f))
            If dialog IsNot Nothing Then
                answered.Add(dialog)
                Thread.Sleep(100)
                ' Answered without waiting, so a window the answer opens in turn is answered too.
                mMain.BeginInvoke(New Action(Sub()
                                                 Dim text As String = MessageText(dialog)
                                                 If text IsNot Nothing Then SyncLock messages : messages.Add(text) : End SyncLock
                                                 If answer IsNot Nothing Then
                                                     answer(dialog)
                                                 ElseIf text IsNot Nothing Then
                                                     Click(dialog, Nothing)
                                                 Else
                                                     dialog.Close()
                                                 End If
                                             End Sub))
            End If
            If Now > deadline Then Throw New TimeoutException("the program did not come back")
            Thread.Sleep(50)
        Loop
        mMain.EndInvoke(result)
        SyncLock mThrown
            If mThrown.Count > 0 Then
                Dim thrown As Exception = mThrown(0)
                mThrown.Clear()
                Throw New InvalidOperationException("the program threw " & thrown.GetType().Name & ": " & thrown.Message, thrown)
            End If
        End SyncLock
        Return messages
    End Function

    Friend Function Run(Of T)(ByVal f As Func(Of T)) As T
        Dim value As T
        Run(Sub() value = f())
        Return value
    End Function

    ''' <summary>The text of a message box, or Nothing for another window.</summary>
    Friend Function MessageText(ByVal dialog As Form) As String
        Dim field As Reflection.FieldInfo = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If field Is Nothing Then Return Nothing
        Return CStr(field.GetValue(dialog))
    End Function

    ''' <summary>Clicks the button of the window with this text, or the first one for Nothing.</summary>
    Friend Sub Click(ByVal window As Control, ByVal buttonText As String)
        Dim button As Button = AllControls(window).OfType(Of Button)().First(Function(b) buttonText Is Nothing OrElse b.Text.Replace("&", "") = buttonText)
        button.PerformClick()
    End Sub

    Friend Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Dim list As New List(Of Control)
        For Each c As Control In parent.Controls
            list.Add(c)
            list.AddRange(AllControls(c))
        Next
        Return list
    End Function

    ''' <summary>Answers a file dialog with this file name and its Open or Save button.</summary>
    Friend Function ChooseFile(ByVal fileName As String) As Action(Of Form)
        Return Sub(dialog)
                   If MessageText(dialog) IsNot Nothing Then
                       Click(dialog, Nothing)
                       Return
                   End If
                   Dim nameBox As ComboBox = AllControls(dialog).OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                   nameBox.Text = fileName
                   Click(dialog, If(AllControls(dialog).OfType(Of Button)().Any(Function(b) b.Text = "Save"), "Save", "Open"))
                   ' a dialog that refused the name is cancelled, so the run goes on
                   If dialog.DialogResult = DialogResult.None Then Click(dialog, "Cancel")
               End Sub
    End Function

    ''' <summary>Answers a file dialog with Cancel.</summary>
    Friend Sub CancelFile(ByVal dialog As Form)
        Click(dialog, "Cancel")
    End Sub

End Module
