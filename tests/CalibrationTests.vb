''' <summary>
''' Calibration against the device stand-in (four channels, division 1, each channel at
''' start: zero 0, 2 mV/V at full scale, capacity 200000).
''' </summary>
Public Class CalibrationTests

    ''' <summary>
    ''' Selects the channel in ComboBoxCh and hands back the same form, so a test can go on setting
    ''' its fields in one expression. Index 8 stands for all channels in the tests below.
    ''' </summary>
    Private Shared Function DeadWeight(calibration As CalibrationForm, channel As Integer) As CalibrationForm
        Enabled(calibration).ComboBoxCh.SelectedIndex = channel
        Return calibration
    End Function

    <Fact>
    Public Sub Zero_calibration_with_a_load_on_makes_that_channel_read_zero()
        ' Channel inputs are in mV/V, channel 1 first. At division 1 with zero 0, span 2 and
        ' capacity 200000, 0.5 reads 0.5 / 2 * 200000 = 50000 and 1.0 reads 100000.
        SetInput("0.5", "1.0", "1.5", "2.0")
        Connected(Sub(calibration)
                      DeadWeight(calibration, 1)
                      Assert.Equal("Channel:  2", calibration.LabelChan.Text)
                      ' The device takes the present input as the chosen channel's zero. Channel
                      ' 2's 1.0 mV/V now reads (1.0 - 1.0) / 2 * 200000 = 0, while channel 1 keeps
                      ' 50000.
                      Operate(calibration.Zero_button)
                      Assert.True(Pump(Function() calibration.Peso2.Text = "0"), calibration.Peso2.Text)
                      Assert.Equal("50000", calibration.Peso1.Text)
                      ' Index 8 zeroes every channel in use, so each one reads 0 and so does the
                      ' total.
                      calibration.ComboBoxCh.SelectedIndex = 8
                      Operate(calibration.Zero_button)
                      Assert.True(Pump(Function() calibration.PesoTotale.Text = "0"), calibration.PesoTotale.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub FS_calibration_makes_the_present_input_read_the_known_weight()
        SetInput("0.5", "1.0", "1.5", "2.0")
        Connected(Sub(calibration)
                      DeadWeight(calibration, 0).TextBoxFS.Text = "1000"
                      ' The span is scaled by the present reading over the weight: 50000 / 1000 =
                      ' 50. Span 2 becomes 100, and 0.5 mV/V reads 0.5 / 100 * 200000 = 1000.
                      Operate(calibration.FSbutton)
                      Assert.True(Pump(Function() calibration.Peso1.Text = "1000"))
                      ' Doubling the input to 1.0 mV/V doubles the reading to 2000. Channel 2 was
                      ' not touched and keeps 100000.
                      SetInput("1.0", "1.0", "1.5", "2.0")
                      Assert.True(Pump(Function() calibration.Peso1.Text = "2000"))
                      Assert.Equal("100000", calibration.Peso2.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub FS_calibration_of_all_channels_makes_the_total_read_the_known_weight()
        SetInput("0.5", "1.0", "1.5", "2.0")
        Connected(Sub(calibration)
                      DeadWeight(calibration, 8).TextBoxFS.Text = "5000"
                      ' All four spans change by one factor. The total before is 50000 + 100000 +
                      ' 150000 + 200000 = 500000, so each span becomes 2 * 500000 / 5000 = 200.
                      ' Channel 1 then reads 0.5 / 200 * 200000 = 500, and the four sum to 5000.
                      Operate(calibration.FSbutton)
                      Assert.True(Pump(Function() calibration.PesoTotale.Text = "5000"))
                      Assert.Equal("500", calibration.Peso1.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Data_sheet_calibration_reads_the_input_against_the_sheet()
        SetInput("1.0", "1.0", "1.5", "2.0")
        Connected(Sub(calibration)
                      Enabled(calibration, calibration.Datasheet)
                      calibration.TextCapac1.Text = "200000"
                      calibration.TextmVFS1.Text = "2"
                      calibration.TextZero1.Text = "0"
                      calibration.TextCapac2.Text = "100000"
                      calibration.TextmVFS2.Text = "2.5"
                      calibration.TextZero2.Text = "0.5"
                      Operate(calibration.CalButton)
                      Assert.True(Pump(Function() calibration.Peso2.Text = "20000"))
                      Assert.Equal("100000", calibration.Peso1.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Data_sheet_calibration_sends_nothing_for_a_channel_without_capacity_or_millivolt()
        SetInput("1.0", "1.0", "1.5", "2.0")
        Connected(Sub(calibration)
                      ' Channel 1 has no capacity and channel 2 has no mV/V at full scale, so
                      ' neither sheet row is sent.
                      calibration.TextCapac1.Text = "0"
                      calibration.TextmVFS1.Text = "2"
                      calibration.TextZero1.Text = "0.5"
                      calibration.TextCapac2.Text = "100000"
                      calibration.TextmVFS2.Text = ""
                      calibration.TextZero2.Text = "0.5"
                      ' Or, unlike OrElse, makes both calls, so the assertion needs each call to
                      ' return False.
                      Assert.False(Between(calibration, Function(port, tick) calibration.Taratura_sheet(1) Or calibration.Taratura_sheet(2)))
                      ' A condition that never holds lets the form take in fresh readings before
                      ' the checks below.
                      Pump(Function() False, 1)
                      Assert.Equal("100000", calibration.Peso1.Text)
                      Assert.Equal("100000", calibration.Peso2.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Default_fills_the_sheet_and_the_35001_family_calibrates_every_channel_alike()
        SetInput("0.5", "1.0", "1.5", "2.0")
        Connected(Sub(calibration)
                      Operate(Enabled(calibration, calibration.Datasheet).DefaultCalButton)
                      Assert.Equal("-0.5000", calibration.TextZero8.Text)
                      ' Channel 1 reads (0.5 + 0.5) / 2 * 200000 = 100000 and channel 4 reads (2.0
                      ' + 0.5) / 2 * 200000 = 250000.
                      Assert.True(Pump(Function() calibration.Peso1.Text = "100000"))
                      Assert.Equal("250000", calibration.Peso4.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub The_service_dialog_saves_a_cell_zero_and_span_and_marks_their_buttons()
        Connected(Sub(calibration)
                      InService(Sub(service)
                                    ' Each save of a cell in use counts one save in the device and
                                    ' marks that cell's button with the colour checked below.
                                    Operate(service.ButtonZero2)
                                    Operate(service.ButtonSpan3)
                                    Assert.Equal(Color.FromArgb(100, 150, 201), service.ButtonZero2.BackColor)
                                    Assert.Equal(Color.FromArgb(100, 150, 201), service.ButtonSpan3.BackColor)
                                    Assert.Equal(Color.FromArgb(0, 0, 0), service.ButtonZero1.BackColor)
                                    ' Cell 5 is past the four channels in use, so the device
                                    ' refuses it and the button is left Gainsboro.
                                    Operate(service.ButtonZero5)
                                    Assert.Equal(Color.Gainsboro, service.ButtonZero5.BackColor)
                                    ' With the customer's colours on, a span the device refuses
                                    ' (a cell past its channels) leaves its button unmarked.
                                    Assert.True(Between(calibration, Function(port, tick) Protocollo.Imp_canali(port, tick, 2)))
                                    ' The customer's colours are shared state, so Finally sets
                                    ' them back even when the click throws.
                                    Variabili.color_cliente = 1
                                    Try
                                        Operate(service.ButtonSpan3)
                                    Finally
                                        Variabili.color_cliente = 0
                                    End Try
                                    Assert.Equal(Color.Gainsboro, service.ButtonSpan3.BackColor)
                                End Sub)
                      ' Only the Zero2 save and the first Span3 save were accepted, so the
                      ' device's count is 2.
                      Assert.True(Pump(Function() calibration.TextBoxMem.Text = "Saves performed: 2"))
                  End Sub)
    End Sub

End Class
