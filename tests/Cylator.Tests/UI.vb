Imports System.Collections.Concurrent
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test bodies on one STA thread, which creates and owns the main form as the program's UI
''' thread does (My.Forms default instances are kept per thread).
''' </summary>
Friend Module UI
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Worker As Thread = StartWorker()
    Private pMain As Global.Cylator.Cylator

    Private Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                For Each a In Work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Runs body on the UI thread and rethrows what it threw; a body stuck (e.g. in a message box)
    ''' fails after a minute.
    ''' </summary>
    Public Sub Run(ByVal body As Action(Of Global.Cylator.Cylator))
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim
        Work.Add(Sub()
                     Try
                         body(MainForm())
                     Catch ex As Exception
                         failure = ex
                     End Try
                     done.Set()
                 End Sub)
        If Not done.Wait(TimeSpan.FromMinutes(1)) Then Throw New TimeoutException("The UI thread did not finish.")
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>
    ''' The main form as the program creates it (My.Forms.Cylator), shown once; the COM Port
    ''' dialog it opens is answered with OK.
    ''' </summary>
    Private Function MainForm() As Global.Cylator.Cylator
        If pMain Is Nothing Then
            pMain = Global.Cylator.My.MyProject.Forms.Cylator
            Dim answer As New Windows.Forms.Timer With {.Interval = 200}
            AddHandler answer.Tick, Sub()
                                        If pMain.SerialUtil.Visible Then
                                            answer.Stop()
                                            pMain.SerialUtil.OK_Button.PerformClick()
                                        End If
                                    End Sub
            answer.Start()
            pMain.Show()
            Dim until As DateTime = Now.AddSeconds(10)
            Do While answer.Enabled And Now < until
                Application.DoEvents()
            Loop
        End If
        Return pMain
    End Function
End Module
