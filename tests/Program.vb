Imports System.Threading
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: starts the program as its .exe does (its entry point, on a thread that becomes the
''' UI thread), runs test code on that thread and answers the message boxes and dialogs that the
''' program shows meanwhile.
''' </summary>
Friend Module Program
    Public Main As Form1
    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    ''' <summary>Texts of the message boxes shown so far.</summary>
    Public Messages As New List(Of String)
    ''' <summary>Answers for the next message boxes; with none left a box gets OK.</summary>
    Public Answers As New Queue(Of MsgBoxResult)
    ''' <summary>Acts on a shown dialog other than a message box; True when it did.</summary>
    Public OnDialog As Func(Of Form, Boolean)

    Sub Start()
        If Main IsNot Nothing Then Exit Sub
        For Each Name In {"Language", "Config.ini", "default.dac", "ChMsg"}
            File.Delete(Path.Combine(Folder, Name))
        Next
        Dim UI As New Thread(Sub() GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}}))
        UI.SetApartmentState(ApartmentState.STA)
        UI.IsBackground = True
        UI.Start()
        WaitFor(Function() F_Init AndAlso Application.OpenForms.OfType(Of Form1)().Any(), 60)
        WaitFor(Function() Not Application.OpenForms.OfType(Of SplashScreen1)().Any(), 60)
        Main = Application.OpenForms.OfType(Of Form1)().First()
    End Sub

    ''' <summary>The next start: a new default Form1 in the module state that a new process starts with.</summary>
    Sub Restart()
        Run(Sub()
                ' The old window stays, hidden, as the application's main form, so its loop goes on.
                Main.Hide()
                My.Forms.m_Form1 = Nothing
                F_Init = False
                Language = "zh-CHS"
                Main = My.Forms.Form1
                Main.Show()
            End Sub)
    End Sub

    ''' <summary>新建, answered Yes: empty grid, options reset; its prompt is not kept in Messages.</summary>
    Sub Renew()
        Answers.Enqueue(MsgBoxResult.Yes)
        Run(Sub() Main.新建NToolStripMenuItem.PerformClick())
        Messages.Clear()
    End Sub

    Sub WaitFor(Condition As Func(Of Boolean), Seconds As Integer)
        Dim Until = Now.AddSeconds(Seconds)
        Do Until Condition()
            If Now > Until Then Throw New TimeoutException()
            Thread.Sleep(50)
        Loop
    End Sub

    Function Run(Of T)(Code As Func(Of T)) As T
        Dim Window = Main
        Dim Result = Window.BeginInvoke(Code)
        Dim Until = Now.AddSeconds(120)
        Do Until Result.AsyncWaitHandle.WaitOne(200)
            If Now > Until Then Throw New TimeoutException()
            Window.BeginInvoke(New MethodInvoker(AddressOf AnswerDialogs))
        Loop
        Return Window.EndInvoke(Result)
    End Function

    Sub Run(Code As Action)
        Run(Function()
                Code()
                Return True
            End Function)
    End Sub

    Private Sub AnswerDialogs()
        For Each Dialog In Application.OpenForms.Cast(Of Form)().ToList()
            If Dialog Is Main OrElse Not Dialog.Visible Then Continue For
            If Dialog.GetType().Name = "MessageBoxForm" Then
                Messages.Add(Dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Dialog))
                Dialog.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), MsgBoxResult.Ok)
            ElseIf OnDialog IsNot Nothing Then
                OnDialog(Dialog)
            End If
        Next
    End Sub
End Module
