' Declares the controls of a Windows Forms dialog as designer-generated fields, builds them in the
' constructor and releases them when the form is disposed. The controls are declared WithEvents so
' that code in other parts of this partial class can attach handlers with Handles clauses.
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class CalibrationForm
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Container for components the form owns; it may be Nothing, which is why Dispose checks it
    ''' first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Subnet As System.Windows.Forms.Label
    Friend WithEvents BoxIP4 As System.Windows.Forms.TextBox
    Friend WithEvents BoxIP3 As System.Windows.Forms.TextBox
    Friend WithEvents BoxIP2 As System.Windows.Forms.TextBox
    Friend WithEvents BoxIP1 As System.Windows.Forms.TextBox
    Friend WithEvents Address_IP As System.Windows.Forms.Label
    Friend WithEvents PanelDim As System.Windows.Forms.Panel
    Friend WithEvents Butt_Read_Area As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Butt_Prog_Area As System.Windows.Forms.Button
    Friend WithEvents ComboOUT_Area As System.Windows.Forms.ComboBox
    Friend WithEvents ComboIN_Area As System.Windows.Forms.ComboBox
    Friend WithEvents Lab_Output As System.Windows.Forms.Label
    Friend WithEvents Lab_Input As System.Windows.Forms.Label
    Friend WithEvents TextBoxMem As System.Windows.Forms.TextBox
    Friend WithEvents SaveEscButton As System.Windows.Forms.Button
    Friend WithEvents Canale As System.Windows.Forms.Label
    Friend WithEvents PanelEthernet As System.Windows.Forms.Panel
    Friend WithEvents SetPDT404 As System.Windows.Forms.Button
    Friend WithEvents ComboBoxCmp As System.Windows.Forms.ComboBox
    Friend WithEvents Compatibilita As System.Windows.Forms.Label
    Friend WithEvents SetFormat As System.Windows.Forms.Button
    Friend WithEvents ComboFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents DefaultCalButton As System.Windows.Forms.Button
    Friend WithEvents Datasheet As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Holds a WMI event watcher from System.Management and is not one of the WithEvents controls.
    ''' </summary>
    Private _deviceWatcher As ManagementEventWatcher

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form dispose itself even if disposing the container throws.
        Try
            ' Owned components are released only when disposing is True, meaning an explicit
            ' Dispose call rather than finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
