''' <summary>
''' Firmware programming through the Program form, which Boot shows for a model up to 35000 (the
''' PDT411 stand-in); the stand-in keeps the image it is sent in PORT.dev.firmware.
''' </summary>
Public Class FirmwareTests

    Private Shared ReadOnly Firmware As String = OtherModelPort & ".dev.firmware"

    ''' <summary>
    ''' Boot from the calibration window, then the Program form with the file chosen in its dialog.
    ''' </summary>
    Private Shared Sub Booted(body As Action(Of Program))
        File.Delete(Firmware)
        Connected(Sub(calibration)
                      calibration.BootButton.PerformClick()
                      Dim programmer = PWIN02.My.MyProject.Forms.Program
                      ' Boot must both dispose the calibration window and show Program; if that
                      ' does not happen within Pump's 30-second limit, the assert fails.
                      Assert.True(Pump(Function() calibration.IsDisposed And programmer.Visible))
                      body(programmer)
                  End Sub, OtherModelPort)
    End Sub

    Private Shared Sub Choose(programmer As Program, ParamArray records As String())
        ' FileAnswer is set before the click because Ui's dialog timer types it into the open
        ' dialog's name box; the assert confirms that the dialog handed back that same path.
        FileAnswer = Path.Combine(Path.GetTempPath(), "pwin02-firmware.hex")
        File.WriteAllLines(FileAnswer, records)
        programmer.FileButton.PerformClick()
        Assert.Equal(FileAnswer, programmer.FileName.Text)
    End Sub

    <Fact>
    Public Sub A_hex_file_reaches_the_device_whole_and_the_port_choice_returns()
        Booted(Sub(programmer)
                   ' These are Intel HEX records: four data bytes at address 0, two at address 6,
                   ' then the end record. The device image holds 255 in the gap at addresses 4 and
                   ' 5, which gives the eight bytes expected below.
                   Choose(programmer, ":0400000001020304F2", ":02000600AABB93", ":00000001FF")
                   programmer.ProgramButton.PerformClick()
                   Assert.True(Pump(Function() programmer.IsDisposed))
                   Assert.True(Shown(Variabili.Testo_Completo))
                   Assert.True(PWIN02.My.MyProject.Forms.SelectCom.Visible)
                   Assert.Equal(New Byte() {1, 2, 3, 4, 255, 255, &HAA, &HBB}, File.ReadAllBytes(Firmware))
               End Sub)
    End Sub

    <Fact>
    Public Sub No_file_or_a_refused_record_stops_with_its_message_and_the_device_waits_in_boot_mode()
        Booted(Sub(programmer)
                   programmer.ProgramButton.PerformClick()
                   Assert.Equal(Variabili.Testo_NO_File, programmer.Stato.Text)
                   ' The second record's checksum is off by one, so the device refuses it. The
                   ' progress bar stops at 1 and no image is written.
                   Choose(programmer, ":0400000001020304F2", ":02000600AABB94", ":00000001FF")
                   programmer.ProgramButton.PerformClick()
                   Assert.Equal(Variabili.Testo_ErrACK, programmer.Stato.Text)
                   Assert.Equal(1, programmer.ProgressBar1.Value)
                   Assert.False(File.Exists(Firmware))
                   Choose(programmer, ":00000001FF")
                   programmer.ProgramButton.PerformClick()
                   Assert.True(Pump(Function() programmer.IsDisposed))
               End Sub)
    End Sub

End Class
