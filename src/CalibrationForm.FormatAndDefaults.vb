' Holds the calibration form's handlers for setting the format and restoring default calibration
' values. SetFormat and DefaultCalButton record the chosen operation by writing the shared field
' flag_operazione, which no code here reads back. DefaultCalButton also fills the capacity, mV/FS
' and zero boxes of all eight channels with fixed text. The other handlers have empty bodies, so
' their events run no code of their own.
Imports System.IO.Ports
Imports System.Management
Imports Microsoft.Win32


Partial Public Class CalibrationForm
    Inherits System.Windows.Forms.Form

    Private Sub SetFormat_Click(sender As Object, e As EventArgs) Handles SetFormat.Click
        ' Sets operation SET_FORMATO and returns. No box is read or changed, so the current channel
        ' values stay as they are.
        flag_operazione = SET_FORMATO
    End Sub

    ''' <summary>
    ''' Overwrites every channel box with the same defaults, whatever the boxes held, and then picks
    ''' the operation. Program and release decide only the operation, never the values written, so
    ''' 35001 release 9 and release 10 get identical boxes.
    ''' </summary>
    Private Sub DefaultCalButton_Click(sender As Object, e As EventArgs) Handles DefaultCalButton.Click
        ' Capacity default is the text "200000" for channels 1 to 8, stored as box text and not as
        ' a number.
        TextCapac1.Text = "200000"
        TextCapac2.Text = "200000"
        TextCapac3.Text = "200000"
        TextCapac4.Text = "200000"
        TextCapac5.Text = "200000"
        TextCapac6.Text = "200000"
        TextCapac7.Text = "200000"
        TextCapac8.Text = "200000"

        ' mV/FS default is "2.0000", written with four decimals to match the zero boxes below.
        TextmVFS1.Text = "2.0000"
        TextmVFS2.Text = "2.0000"
        TextmVFS3.Text = "2.0000"
        TextmVFS4.Text = "2.0000"
        TextmVFS5.Text = "2.0000"
        TextmVFS6.Text = "2.0000"
        TextmVFS7.Text = "2.0000"
        TextmVFS8.Text = "2.0000"

        ' Zero default is "-0.5000". The minus sign is part of the string, so every channel gets
        ' the same negative offset.
        TextZero1.Text = "-0.5000"
        TextZero2.Text = "-0.5000"
        TextZero3.Text = "-0.5000"
        TextZero4.Text = "-0.5000"
        TextZero5.Text = "-0.5000"
        TextZero6.Text = "-0.5000"
        TextZero7.Text = "-0.5000"
        TextZero8.Text = "-0.5000"

        ' Only program 35001 at release 10 or higher gets TARA_DEFAULT. Every other program,
        ' and 35001 below release 10, gets TARA_SHEET. For example, program 35001 release 9
        ' gives TARA_SHEET, and release 10 gives TARA_DEFAULT. VB's And evaluates both sides,
        ' which costs nothing with these two plain comparisons.
        If Num_Programma = 35001 And Num_Release >= 10 Then
            flag_operazione = TARA_DEFAULT
        Else
            flag_operazione = TARA_SHEET
        End If


    End Sub

    ''' <summary>
    ''' This Paint handler and the handlers below it do nothing, so painting and clicking these
    ''' controls only give the control's own behaviour.
    ''' </summary>
    Private Sub TableLayoutPanel6_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles TableLayoutPanel6.Paint

    End Sub

    Private Sub Weight6_Click(sender As Object, e As EventArgs) Handles Weight6.Click

    End Sub

    Private Sub Weight8_Click(sender As Object, e As EventArgs) Handles Weight8.Click

    End Sub

    Private Sub WeightTot_Click(sender As Object, e As EventArgs) Handles WeightTot.Click

    End Sub

    Private Sub Weight4_Click(sender As Object, e As EventArgs) Handles Weight4.Click

    End Sub

    Private Sub Weight2_Click(sender As Object, e As EventArgs) Handles Weight2.Click

    End Sub

    Private Sub Weight1_Click(sender As Object, e As EventArgs) Handles Weight1.Click

    End Sub

    Private Sub Weight3_Click(sender As Object, e As EventArgs) Handles Weight3.Click

    End Sub

    Private Sub Weight5_Click(sender As Object, e As EventArgs) Handles Weight5.Click

    End Sub

    Private Sub Weight7_Click(sender As Object, e As EventArgs) Handles Weight7.Click

    End Sub

    Private Sub JBOX_Click(sender As Object, e As EventArgs) Handles JBOX.Click

    End Sub

    Private Sub TextBoxMem_TextChanged(sender As Object, e As EventArgs) Handles TextBoxMem.TextChanged

    End Sub

    Private Sub PanelSettings_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PanelSettings.Paint

    End Sub

    Private Sub DeadCal_Click(sender As System.Object, e As System.EventArgs) Handles DeadCal.Click
    End Sub

    Private Sub Datasheet_Click(sender As System.Object, e As System.EventArgs) Handles Datasheet.Click

    End Sub

    Private Sub Label10_Click(sender As System.Object, e As System.EventArgs) Handles Label10.Click

    End Sub

    Private Sub SaveCal_Click(sender As System.Object, e As System.EventArgs) Handles SaveCal.Click

    End Sub

    Private Sub Version_Click(sender As System.Object, e As System.EventArgs) Handles Version.Click

    End Sub
End Class
