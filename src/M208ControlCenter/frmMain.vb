' Declares the main window's controls, timers and menu items as fields of the form, with most
' controls grouped per channel by the suffixes Ch1 to Ch8, plus two public fields holding a tree
' node and a byte count. Every Friend field is declared WithEvents, so handlers in the class can
' bind to it with Handles clauses. Renaming or removing such a field therefore breaks those
' bindings at compile time.
Option Explicit On
Imports M208Libary

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generierter Code "

    'Wird vom Windows Form Designer benötigt
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The trailing digit of each control in this group is its channel number. Keep that digit
    ''' matched when adding or renaming, so each Ch8 control stays paired with its siblings.
    ''' </summary>
    Friend WithEvents gbOnCh8 As System.Windows.Forms.GroupBox
    Friend WithEvents rbCHOFF8 As System.Windows.Forms.RadioButton
    Friend WithEvents rbCHON8 As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlarmOffCh8 As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlarmOnCh8 As System.Windows.Forms.RadioButton
    Friend WithEvents lblGainCh8 As System.Windows.Forms.Label
    Friend WithEvents cbGainCh8 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSUCh8 As System.Windows.Forms.Label
    Friend WithEvents txtSenCH8 As System.Windows.Forms.TextBox
    Friend WithEvents lblSenCh8 As System.Windows.Forms.Label
    Friend WithEvents cbDUCh8 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' There are eight labels here and eight text boxes below, one per channel from 1 to 8. The
    ''' suffix digit is the only link between a label, its text box and the other controls of that
    ''' channel.
    ''' </summary>
    Friend WithEvents lblDUCh1 As System.Windows.Forms.Label
    Friend WithEvents lblDUCh2 As System.Windows.Forms.Label
    Friend WithEvents lblDUCh3 As System.Windows.Forms.Label
    Friend WithEvents lblDUCh4 As System.Windows.Forms.Label
    Friend WithEvents lblDUCh5 As System.Windows.Forms.Label
    Friend WithEvents lblDUCh6 As System.Windows.Forms.Label
    Friend WithEvents lblDUCh7 As System.Windows.Forms.Label
    Friend WithEvents lblDUCh8 As System.Windows.Forms.Label
    Friend WithEvents txtVCh1 As System.Windows.Forms.TextBox
    Friend WithEvents txtVCh2 As System.Windows.Forms.TextBox
    Friend WithEvents txtVCh3 As System.Windows.Forms.TextBox
    Friend WithEvents txtVCh4 As System.Windows.Forms.TextBox
    Friend WithEvents txtVCh5 As System.Windows.Forms.TextBox
    Friend WithEvents txtVCh6 As System.Windows.Forms.TextBox
    Friend WithEvents txtVCh7 As System.Windows.Forms.TextBox
    Friend WithEvents txtVCh8 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update the channel
    ''' controls without Invoke. A slow handler also freezes the window while it runs.
    ''' </summary>
    Friend WithEvents tDeviceChannelsUpdater As System.Windows.Forms.Timer
#End Region

    ''' <summary>
    ''' The region markers above only fold the editor view; these fields compile exactly like those
    ''' inside it.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VersionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents niMain As System.Windows.Forms.NotifyIcon
    Friend WithEvents tsslblAction As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tspbAction As System.Windows.Forms.ToolStripProgressBar
    ''' <summary>
    ''' The filter boxes are declared out of numeric order. Field order affects neither layout nor
    ''' channel membership; only the suffix does.
    ''' </summary>
    Friend WithEvents txtFilterCh1 As System.Windows.Forms.TextBox
    Friend WithEvents txtFilterCh5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFilterCh6 As System.Windows.Forms.TextBox
    Friend WithEvents txtFilterCh7 As System.Windows.Forms.TextBox
    Friend WithEvents txtFilterCh8 As System.Windows.Forms.TextBox
    Friend WithEvents txtFilterCh2 As System.Windows.Forms.TextBox
    Friend WithEvents txtFilterCh3 As System.Windows.Forms.TextBox
    Friend WithEvents txtFilterCh4 As System.Windows.Forms.TextBox
    Friend WithEvents M208ManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' There is one SaturationBar per channel, numbered like the other per-channel controls.
    ''' </summary>
    Friend WithEvents sbCh1 As SaturationBar.SaturationBar
    Friend WithEvents sbCh2 As SaturationBar.SaturationBar
    Friend WithEvents sbCh3 As SaturationBar.SaturationBar
    Friend WithEvents sbCh4 As SaturationBar.SaturationBar
    Friend WithEvents sbCh5 As SaturationBar.SaturationBar
    Friend WithEvents sbCh6 As SaturationBar.SaturationBar
    Friend WithEvents sbCh7 As SaturationBar.SaturationBar
    Friend WithEvents sbCh8 As SaturationBar.SaturationBar
    Friend WithEvents ProductKeyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtBaudrate As System.Windows.Forms.TextBox
    Friend WithEvents txtComPort As System.Windows.Forms.TextBox
    Friend WithEvents hpMain As System.Windows.Forms.HelpProvider
    Friend WithEvents txtTemp As System.Windows.Forms.TextBox
    Friend WithEvents lblTemp As System.Windows.Forms.Label
    Friend WithEvents cbxHPCh1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbxHPCh2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxHPCh3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxHPCh4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxHPCh5 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxHPCh6 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxHPCh7 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxHPCh8 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ttSaturation As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' This timer also ticks on the UI thread, so its handler and the channel updater's run one
    ''' after the other, not in parallel.
    ''' </summary>
    Friend WithEvents tTempWatcher As System.Windows.Forms.Timer
    Friend WithEvents btnTempEvents As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Created with New at field initialization, so the node is non-Nothing as soon as the form is
    ''' constructed. It is Public, unlike the Friend controls, so code outside the assembly can
    ''' reach it.
    ''' </summary>
    Public tnDevices As New System.Windows.Forms.TreeNode
    ''' <summary>
    ''' A Byte holds 0 to 255 and stays 0 until assigned. Under VB's default overflow checking,
    ''' assigning an out-of-range integer throws an OverflowException instead of wrapping.
    ''' </summary>
    Public byCHcount As Byte
End Class
