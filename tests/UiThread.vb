Imports System.Collections.Concurrent
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Namespace Roller_Derby_Scoreboard_Pro

''' <summary>
''' Runs each test's body on one long-lived thread, as the program runs its forms: My.Forms default instances
''' belong to the thread that made them. The first run shows the scoreboard, as the program's start does.
''' </summary>
Friend Module Ui
    ''' <summary>The name the program saves its options and window places under.</summary>
    Friend Const AppName As String = "Roller Derby Scoreboard Pro"

    Private ReadOnly m_oWork As New BlockingCollection(Of Action)
    Private m_oThread As Thread
    Private m_bStarted As Boolean
    Private m_oLaterFailure As ExceptionDispatchInfo

    Friend Sub Run(ByVal Body As Action)
        SyncLock m_oWork
            If m_oThread Is Nothing Then
                m_oThread = New Thread(Sub()
                                           For Each Work As Action In m_oWork.GetConsumingEnumerable()
                                               Work()
                                           Next
                                       End Sub)
                m_oThread.IsBackground = True
                m_oThread.SetApartmentState(ApartmentState.STA)
                m_oThread.Start()
            End If
        End SyncLock
        Dim Failure As ExceptionDispatchInfo = Nothing
        Dim Done As New ManualResetEventSlim
        m_oWork.Add(Sub()
                        Try
                            If Not m_bStarted Then Start()
                            Body()
                        Catch ex As Exception
                            Failure = ExceptionDispatchInfo.Capture(ex)
                        End Try
                        Done.Set()
                    End Sub)
        Done.Wait()
        If m_oLaterFailure IsNot Nothing Then Failure = m_oLaterFailure
        m_oLaterFailure = Nothing
        If Failure IsNot Nothing Then Failure.Throw()
    End Sub

    Private Sub Start()
        m_bStarted = True
        frmScoreboard.Show()
        ' The splash is shown from Shown and closes itself.
        Pump(3000)
    End Sub

    ''' <summary>Lets the forms handle their queued messages and timers for a while.</summary>
    Friend Sub Pump(ByVal Milliseconds As Integer)
        Dim Until As Date = Now.AddMilliseconds(Milliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Now < Until
    End Sub

    ''' <summary>
    ''' Runs Action from a timer once the next modal loop (a dialog or message box) is up, as a user
    ''' would act on it. A failure closes the open modal forms, so the test ends, and Run rethrows it.
    ''' </summary>
    Friend Sub Later(ByVal Action As Action)
        Dim Tick As New System.Windows.Forms.Timer With {.Interval = 150}
        AddHandler Tick.Tick, Sub()
                                  Tick.Dispose()
                                  Try
                                      Action()
                                  Catch ex As Exception
                                      m_oLaterFailure = ExceptionDispatchInfo.Capture(ex)
                                      For Each Open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                          If Open.Modal Then Open.Close()
                                      Next
                                  End Try
                              End Sub
        Tick.Start()
    End Sub

    ''' <summary>Answers the next message box by clicking its button with this text.</summary>
    Friend Sub Answer(ByVal ButtonText As String)
        Later(Sub()
                  For Each Open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                      For Each Choice As Button In Open.Controls.OfType(Of Button)()
                          If Choice.Text.Replace("&", "") = ButtonText Then
                              Choice.PerformClick()
                              Exit Sub
                          End If
                      Next
                  Next
                  Throw New InvalidOperationException("No message box with a " & ButtonText & " button")
              End Sub)
    End Sub

    ''' <summary>A key pressed and released on a control, through the control's own KeyDown and KeyUp.</summary>
    Friend Sub Press(ByVal Target As Control, ByVal Key As Keys)
        Dim Args As Object() = {New KeyEventArgs(Key)}
        Dim Flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(Control).GetMethod("OnKeyDown", Flags).Invoke(Target, Args)
        GetType(Control).GetMethod("OnKeyUp", Flags).Invoke(Target, Args)
    End Sub
    ''' <summary>A key pressed and released on the scoreboard, through its own handlers.</summary>
    Friend Sub Key(ByVal Code As Keys)
        frmScoreboard.frmScoreboard_KeyDown(frmScoreboard, New KeyEventArgs(Code))
        frmScoreboard.frmScoreboard_KeyUp(frmScoreboard, New KeyEventArgs(Code))
    End Sub

    ''' <summary>F2 on the scoreboard; Act works the options dialog once it is up and closes it.</summary>
    Friend Sub F2(ByVal Act As Action(Of frmOptions))
        Later(Sub() Act(frmOptions))
        Key(Keys.F2)
    End Sub

    ''' <summary>
    ''' A click on a control through its own OnClick: check boxes and labels have no PerformClick, and a button
    ''' on the control screen, which stays hidden (licence check), can't take one.
    ''' </summary>
    Friend Sub Click(ByVal Target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {EventArgs.Empty})
    End Sub

    ''' <summary>A mouse click on a shape, through its container as a real click goes.</summary>
    Friend Sub ClickShape(ByVal Container As Control, ByVal Shape As Microsoft.VisualBasic.PowerPacks.Shape)
        Dim Centre As Point = Shape.Location + New Size(Shape.Size.Width \ 2, Shape.Size.Height \ 2)
        Dim Flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(Control).GetMethod("OnMouseClick", Flags).Invoke(Container, {New MouseEventArgs(MouseButtons.Left, 1, Centre.X, Centre.Y, 0)})
    End Sub

    ''' <summary>Game time shown and a new game: clocks stopped, penalties empty.</summary>
    Friend Sub Fresh()
        frmScoreboard.NewGame()
        If frmScoreboard.ShowClockTime Then frmScoreboard.ShowClockTime = False
    End Sub
End Module
End Namespace
