<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Program
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.FileButton = New System.Windows.Forms.Button
        Me.FileName = New System.Windows.Forms.TextBox
        Me.ProgramButton = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Stato = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.SuspendLayout()
        '
        'FileButton
        '
        Me.FileButton.Location = New System.Drawing.Point(12, 12)
        Me.FileButton.Name = "FileButton"
        Me.FileButton.Size = New System.Drawing.Size(110, 28)
        Me.FileButton.TabIndex = 0
        Me.FileButton.Text = "File..."
        '
        'FileName
        '
        Me.FileName.Location = New System.Drawing.Point(130, 16)
        Me.FileName.Name = "FileName"
        Me.FileName.ReadOnly = True
        Me.FileName.Size = New System.Drawing.Size(280, 20)
        Me.FileName.TabIndex = 1
        '
        'ProgramButton
        '
        Me.ProgramButton.Location = New System.Drawing.Point(12, 50)
        Me.ProgramButton.Name = "ProgramButton"
        Me.ProgramButton.Size = New System.Drawing.Size(110, 28)
        Me.ProgramButton.TabIndex = 2
        Me.ProgramButton.Text = "Program"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(130, 54)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(280, 20)
        Me.ProgressBar1.TabIndex = 3
        '
        'Stato
        '
        Me.Stato.Location = New System.Drawing.Point(12, 88)
        Me.Stato.Name = "Stato"
        Me.Stato.Size = New System.Drawing.Size(398, 20)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "HEX|*.hex"
        '
        'Program
        '
        Me.ClientSize = New System.Drawing.Size(422, 118)
        Me.Controls.Add(Me.FileButton)
        Me.Controls.Add(Me.FileName)
        Me.Controls.Add(Me.ProgramButton)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Stato)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Program"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PWIN02"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FileButton As System.Windows.Forms.Button
    Friend WithEvents FileName As System.Windows.Forms.TextBox
    Friend WithEvents ProgramButton As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Stato As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
End Class
