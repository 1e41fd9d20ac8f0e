<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectCom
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
        Me.LabelPort = New System.Windows.Forms.Label
        Me.ComboPort = New System.Windows.Forms.ComboBox
        Me.LabelBaud = New System.Windows.Forms.Label
        Me.ComboBaud = New System.Windows.Forms.ComboBox
        Me.ConnectButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabelPort
        '
        Me.LabelPort.AutoSize = True
        Me.LabelPort.Location = New System.Drawing.Point(12, 15)
        Me.LabelPort.Name = "LabelPort"
        Me.LabelPort.Text = "Port:"
        '
        'ComboPort
        '
        Me.ComboPort.Location = New System.Drawing.Point(80, 12)
        Me.ComboPort.Name = "ComboPort"
        Me.ComboPort.Size = New System.Drawing.Size(160, 21)
        Me.ComboPort.TabIndex = 0
        '
        'LabelBaud
        '
        Me.LabelBaud.AutoSize = True
        Me.LabelBaud.Location = New System.Drawing.Point(12, 45)
        Me.LabelBaud.Name = "LabelBaud"
        Me.LabelBaud.Text = "Baud:"
        '
        'ComboBaud
        '
        Me.ComboBaud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBaud.Location = New System.Drawing.Point(80, 42)
        Me.ComboBaud.Name = "ComboBaud"
        Me.ComboBaud.Size = New System.Drawing.Size(160, 21)
        Me.ComboBaud.TabIndex = 1
        '
        'ConnectButton
        '
        Me.ConnectButton.Location = New System.Drawing.Point(80, 75)
        Me.ConnectButton.Name = "ConnectButton"
        Me.ConnectButton.Size = New System.Drawing.Size(160, 28)
        Me.ConnectButton.TabIndex = 2
        Me.ConnectButton.Text = "Connect"
        '
        'SelectCom
        '
        Me.AcceptButton = Me.ConnectButton
        Me.ClientSize = New System.Drawing.Size(260, 115)
        Me.Controls.Add(Me.LabelPort)
        Me.Controls.Add(Me.ComboPort)
        Me.Controls.Add(Me.LabelBaud)
        Me.Controls.Add(Me.ComboBaud)
        Me.Controls.Add(Me.ConnectButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "SelectCom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PWIN02"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelPort As System.Windows.Forms.Label
    Friend WithEvents ComboPort As System.Windows.Forms.ComboBox
    Friend WithEvents LabelBaud As System.Windows.Forms.Label
    Friend WithEvents ComboBaud As System.Windows.Forms.ComboBox
    Friend WithEvents ConnectButton As System.Windows.Forms.Button
End Class
