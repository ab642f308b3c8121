Imports System.Threading

' The tests share the program's forms, so they run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' code on one thread with a message loop, as the program runs its forms, so
''' that the default instances (My.Forms) are shared. Message boxes that the program shows are
''' answered (with the next of Answers, else the box's own default) and their texts recorded.
''' </summary>
Public Module Ui
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Public ReadOnly Errors As New List(Of Exception)
    Private Host As Control

    Public Sub Run(ByVal work As Action)
        Start()
        Host.Invoke(work)
    End Sub

    Public Function Run(Of T)(ByVal work As Func(Of T)) As T
        Start()
        Return Host.Invoke(work)
    End Function

    ''' <summary>The program's Mainform, shown as My.Forms creates it.</summary>
    Public Function Main() As Fokuspokus.Mainform
        Return Run(Function()
                       Dim Form = Fokuspokus.My.MyProject.Forms.Mainform
                       If Not Form.Visible Then Form.Show()
                       Return Form
                   End Function)
    End Function

    ''' <summary>Keeps the message loop running for a while on the caller's side.</summary>
    Public Sub Wait(ByVal ms As Integer)
        Thread.Sleep(ms)
        Run(Sub() Application.DoEvents())
    End Sub

    Private Sub Start()
        SyncLock Messages
            If Host IsNot Nothing Then Return
            Dim Ready As New ManualResetEvent(False)
            Dim Loop_ As New Thread(
                Sub()
                    ' Mono's settings provider reads the entry assembly's .config, and xunit's
                    ' AppDomain has no entry assembly: it gets the domain's file, the program's
                    ' app.config (see the test project).
                    Dim Hidden = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                    Dim Provider = Fokuspokus.My.MySettings.Default.Providers("LocalFileSettingsProvider")
                    Dim Impl = Provider.GetType.GetField("impl", Hidden)?.GetValue(Provider)
                    If Impl IsNot Nothing Then
                        Impl.GetType.GetMethod("CreateExeMap", Hidden).Invoke(Impl, Nothing)
                        Impl.GetType.GetField("exeMapCurrent", Hidden).GetValue(Impl).ExeConfigFilename = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
                    End If
                    Fokuspokus.My.MySettings.Default.Reset()
                    AddHandler Application.ThreadException, Sub(s, e) Errors.Add(e.Exception)
                    Host = New Control
                    Host.CreateControl()
                    Dim Handle = Host.Handle
                    Dim Closer As New Windows.Forms.Timer With {.Interval = 100}
                    AddHandler Closer.Tick, AddressOf AnswerDialogs
                    Closer.Start()
                    Ready.Set()
                    Application.Run()
                End Sub)
            Loop_.SetApartmentState(ApartmentState.STA)
            Loop_.IsBackground = True
            Loop_.Start()
            Ready.WaitOne()
        End SyncLock
    End Sub

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each Form As Form In Application.OpenForms.Cast(Of Form).ToList
            If Form.GetType.Name = "MessageBoxForm" Then
                Dim Text = Form.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Messages.Add(Text.GetValue(Form))
                Form.DialogResult = If(Answers.Count > 0, Answers.Dequeue, DialogResult.OK)
            End If
        Next
    End Sub
End Module
