<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Windows Forms under Mono keeps a window's messages on the thread that made it, so every test
''' runs its form work here, on one thread, one test at a time. While a test pumps messages, a
''' timer closes each message box (keeping its text in Messages, answering Yes where it asks) and
''' answers a file dialog with FileAnswer.
''' </summary>
Public Module Ui
    Public ReadOnly DevicePort As String = If(Environment.GetEnvironmentVariable("JBOX_PORT"), "/tmp/ttyJBOX")
    Public ReadOnly OtherModelPort As String = If(Environment.GetEnvironmentVariable("JBOX_PDT411_PORT"), "/tmp/ttyPDT411")
    Public ReadOnly SilentPort As String = If(Environment.GetEnvironmentVariable("JBOX_SILENT_PORT"), "/tmp/ttySILENT")
    Public ReadOnly InputFile As String = If(Environment.GetEnvironmentVariable("JBOX_INPUT"), "/tmp/jbox-input.txt")
    Public ReadOnly Messages As New List(Of String)
    Public FileAnswer As String

    Private ReadOnly Jobs As New BlockingCollection(Of Action)
    Private ReadOnly Worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim uiThread As New Thread(Sub()
                                       Dim closer As New System.Windows.Forms.Timer With {.Interval = 100}
                                       AddHandler closer.Tick, AddressOf AnswerDialogs
                                       closer.Start()
                                       For Each job In Jobs.GetConsumingEnumerable()
                                           job()
                                       Next
                                   End Sub)
        uiThread.IsBackground = True
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.Start()
        Return uiThread
    End Function

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each open In Application.OpenForms.Cast(Of Form)().ToList()
            Dim kind = open.GetType().FullName
            If kind.EndsWith("MessageBoxForm") Then
                SyncLock Messages
                    Messages.Add(CStr(open.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(open)))
                End SyncLock
                Dim yes = open.Controls.OfType(Of Button)().FirstOrDefault(Function(button) button.Text = "Yes")
                If yes IsNot Nothing Then yes.PerformClick() Else open.Close()
            ElseIf kind.EndsWith("DialogForm") Then
                Dim nameBox = open.Controls.OfType(Of ComboBox)().First(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown)
                nameBox.Text = FileAnswer
                open.Controls.OfType(Of Button)().First(Function(button) button.Text = "Save" OrElse button.Text = "Open").PerformClick()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs a test's body on the forms thread and hands back its failure.
    ''' </summary>
    Public Sub Run(body As Action)
        Dim failure As Exception = Nothing
        Using finished As New ManualResetEventSlim()
            Jobs.Add(Sub()
                         Try
                             SyncLock Messages
                                 Messages.Clear()
                             End SyncLock
                             body()
                         Catch ex As Exception
                             failure = ex
                         End Try
                         finished.Set()
                     End Sub)
            finished.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Pumps messages until the condition holds or a generous limit passes; returns the condition.
    ''' </summary>
    Public Function Pump(condition As Func(Of Boolean), Optional seconds As Integer = 30) As Boolean
        Dim limit = DateTime.UtcNow.AddSeconds(seconds)
        Do Until condition() OrElse DateTime.UtcNow > limit
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return condition()
    End Function

    Public Function Shown(text As String) As Boolean
        SyncLock Messages
            Return Messages.Contains(text)
        End SyncLock
    End Function

    Public Sub SetInput(ParamArray milliVolts As String())
        File.WriteAllLines(InputFile, milliVolts)
    End Sub

    ''' <summary>
    ''' Connects the way a user does: the port and 115200 baud in SelectCom, then Connect, and waits
    ''' for the first poll.
    ''' </summary>
    Public Function Connect(Optional port As String = Nothing) As CalibrationForm
        Dim selector = PWIN02.My.MyProject.Forms.SelectCom
        selector.Show()
        selector.ComboPort.Text = If(port, DevicePort)
        selector.ComboBaud.SelectedIndex = 2
        selector.ConnectButton.PerformClick()
        Dim calibration = PWIN02.My.MyProject.Forms.CalibrationForm
        Assert.True(Pump(Function() calibration.Peso1.Text <> ""), "no first poll")
        Return calibration
    End Function

    ''' <summary>
    ''' Runs a test's body on the forms thread between Connect and Leave, and puts a device that
    ''' answers back as it started, connecting again if the body left the calibration window.
    ''' </summary>
    Public Sub Connected(body As Action(Of CalibrationForm), Optional port As String = Nothing)
        Run(Sub()
                Dim calibration = Connect(port)
                Try
                    body(calibration)
                Finally
                    If port <> SilentPort Then
                        If calibration.IsDisposed Then calibration = Connect(port)
                        Restore(calibration)
                    End If
                    Leave(calibration)
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' Clicks a button of the program and waits until Timer1_Tick has carried out the operation it
    ''' posted.
    ''' </summary>
    Public Sub Operate(button As Button)
        Assert.True(button.CanSelect, button.Name & " cannot be clicked")
        button.PerformClick()
        Assert.True(Pump(Function() Variabili.flag_operazione = Variabili.LEGGI_PESO), "operation not carried out")
    End Sub

    ''' <summary>
    ''' Enable Setting Pannel, then the calibration tab named, if any.
    ''' </summary>
    Public Function Enabled(calibration As CalibrationForm, Optional page As TabPage = Nothing) As CalibrationForm
        calibration.EnableButton.PerformClick()
        If page IsNot Nothing Then calibration.TabTaratura.SelectedTab = page
        Return calibration
    End Function

    ''' <summary>
    ''' Works in the service dialog as a user does, then closes it; the dialog is opened directly,
    ''' as its service file is not shipped.
    ''' </summary>
    Public Sub InService(body As Action(Of Config))
        Dim service = PWIN02.My.MyProject.Forms.Config
        service.Show()
        Try
            body(service)
        Finally
            service.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Talks to the device between two polls, through the calibration window's port.
    ''' </summary>
    Public Function Between(calibration As CalibrationForm, talk As Func(Of IO.Ports.SerialPort, System.Windows.Forms.Timer, Boolean)) As Boolean
        calibration.Timer1.Stop()
        Try
            Return talk(calibration.SerialPort1, calibration.Timer2)
        Finally
            calibration.Timer1.Start()
        End Try
    End Function

    ''' <summary>
    ''' Reads the device's settings and format again into Variabili's _Read values.
    ''' </summary>
    Public Sub ReadBack(calibration As CalibrationForm)
        Assert.True(Between(calibration, Function(port, tick) Protocollo.Leggi_dati_imp(port, tick) And Protocollo.Leggi_Format(port, tick)))
    End Sub

    Private Sub Restore(calibration As CalibrationForm)
        Assert.True(Between(calibration, Function(port, tick)
                                              Dim back = Protocollo.Imp_canali(port, tick, 4) And Protocollo.Imp_rate(port, tick, 1) And
                                                  Protocollo.Imp_filter(port, tick, 3) And Protocollo.Imp_valdiv(port, tick, 12) And
                                                  Protocollo.Imp_Addr(port, tick, 1) And Protocollo.Imp_Baud(port, tick, 0) And
                                                  Protocollo.Imp_Formato(port, tick, 0) And Protocollo.Imp_Compatib(port, tick, 0) And
                                                  Protocollo.Imp_Protoc(port, tick, 2) And Protocollo.Azzera(port, tick)
                                              For channel = 1 To 8
                                                  back = back And Protocollo.Taratura_Sheet_Zero(port, tick, channel, 0) And
                                                      Protocollo.Taratura_Sheet_Span(port, tick, channel, 2000000, 200000)
                                              Next
                                              Return back
                                          End Function), "device not restored")
    End Sub

    ''' <summary>
    ''' Leaves through Exit without Save, as the user does.
    ''' </summary>
    Public Sub Leave(calibration As CalibrationForm)
        If calibration.IsDisposed Then Return
        calibration.EscButton.PerformClick()
        Pump(Function() calibration.IsDisposed)
        SetInput("0.5", "1.0", "1.5", "2.0")
    End Sub
End Module
