Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeMenusStatusAndTimers()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        '
        'dgvChannels
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvChannels.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvChannels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hpMain.SetHelpKeyword(Me.dgvChannels, "Channels")
        Me.hpMain.SetHelpNavigator(Me.dgvChannels, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.dgvChannels.Location = New System.Drawing.Point(0, 0)
        Me.dgvChannels.Name = "dgvChannels"
        Me.dgvChannels.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvChannels.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.hpMain.SetShowHelp(Me.dgvChannels, True)
        Me.dgvChannels.Size = New System.Drawing.Size(614, 492)
        Me.dgvChannels.TabIndex = 0
        '
        'msFormMain
        '
        Me.hpMain.SetHelpKeyword(Me.msFormMain, "Overview")
        Me.hpMain.SetHelpNavigator(Me.msFormMain, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.msFormMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.msFormMain.Location = New System.Drawing.Point(0, 0)
        Me.msFormMain.Name = "msFormMain"
        Me.hpMain.SetShowHelp(Me.msFormMain, True)
        Me.msFormMain.Size = New System.Drawing.Size(784, 24)
        Me.msFormMain.TabIndex = 1
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem1, Me.ProductKeyToolStripMenuItem1, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'SettingsToolStripMenuItem1
        '
        Me.SettingsToolStripMenuItem1.Image = My.Resources.Resources.Settings
        Me.SettingsToolStripMenuItem1.Name = "SettingsToolStripMenuItem1"
        Me.SettingsToolStripMenuItem1.Size = New System.Drawing.Size(162, 22)
        Me.SettingsToolStripMenuItem1.Text = "&Settings"
        '
        'ProductKeyToolStripMenuItem1
        '
        Me.ProductKeyToolStripMenuItem1.Image = My.Resources.Resources.PrimaryKeyHS
        Me.ProductKeyToolStripMenuItem1.Name = "ProductKeyToolStripMenuItem1"
        Me.ProductKeyToolStripMenuItem1.Size = New System.Drawing.Size(162, 22)
        Me.ProductKeyToolStripMenuItem1.Text = "&Software License"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(159, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = My.Resources.Resources.ExitHBlau
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ExitToolStripMenuItem.Text = "&Exit"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.M208ManualToolStripMenuItem, Me.AboutToolStripMenuItem, Me.VersionToolStripMenuItem})
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.help
        Me.ToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(28, 20)
        Me.ToolStripMenuItem1.Text = "&?"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Image = My.Resources.Resources.HLP
        Me.HelpToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.HelpToolStripMenuItem.Text = "&Help F1"
        '
        'M208ManualToolStripMenuItem
        '
        Me.M208ManualToolStripMenuItem.Image = My.Resources.Resources.Book_openHS
        Me.M208ManualToolStripMenuItem.Name = "M208ManualToolStripMenuItem"
        Me.M208ManualToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.M208ManualToolStripMenuItem.Text = "&M208 Manual"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'VersionToolStripMenuItem
        '
        Me.VersionToolStripMenuItem.Image = My.Resources.Resources.Version1
        Me.VersionToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.VersionToolStripMenuItem.Name = "VersionToolStripMenuItem"
        Me.VersionToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.VersionToolStripMenuItem.Text = "&Version"
        '
        'ssFormMain
        '
        Me.hpMain.SetHelpKeyword(Me.ssFormMain, "Overview")
        Me.hpMain.SetHelpNavigator(Me.ssFormMain, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ssFormMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslblAction, Me.tspbAction})
        Me.ssFormMain.Location = New System.Drawing.Point(0, 542)
        Me.ssFormMain.Name = "ssFormMain"
        Me.hpMain.SetShowHelp(Me.ssFormMain, True)
        Me.ssFormMain.Size = New System.Drawing.Size(784, 22)
        Me.ssFormMain.TabIndex = 2
        Me.ssFormMain.Text = "StatusStrip1"
        '
        'tsslblAction
        '
        Me.tsslblAction.Name = "tsslblAction"
        Me.tsslblAction.Size = New System.Drawing.Size(667, 17)
        Me.tsslblAction.Spring = True
        Me.tsslblAction.Text = "Progress of current action:"
        Me.tsslblAction.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tspbAction
        '
        Me.tspbAction.MarqueeAnimationSpeed = 10
        Me.tspbAction.Name = "tspbAction"
        Me.tspbAction.Size = New System.Drawing.Size(100, 16)
        Me.tspbAction.Step = 1
        Me.tspbAction.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'tDeviceChannelsUpdater
        '
        Me.tDeviceChannelsUpdater.Interval = 1000
        '
        'niMain
        '
        Me.niMain.Text = "NotifyIcon1"
        Me.niMain.Visible = True
        '
        'tTempWatcher
        '
        Me.tTempWatcher.Interval = 15000
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 564)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ssFormMain)
        Me.Controls.Add(Me.msFormMain)
        Me.hpMain.SetHelpKeyword(Me, "Übersicht")
        Me.hpMain.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(800, 600)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmMain"
        Me.hpMain.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PELSANOR M208 Control Center"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.tcFormMain.ResumeLayout(False)
        Me.tpDevice.ResumeLayout(False)
        Me.gbDevices.ResumeLayout(False)
        CType(Me.dgvDevices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSelDevice.ResumeLayout(False)
        Me.gbSelDevice.PerformLayout()
        Me.gbOverloadlimits.ResumeLayout(False)
        Me.gbOverloadlimits.PerformLayout()
        Me.gbLock.ResumeLayout(False)
        Me.gbLock.PerformLayout()
        Me.gbCalData.ResumeLayout(False)
        CType(Me.dgvCalData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAlternatingDisplay.ResumeLayout(False)
        Me.gbAlternatingDisplay.PerformLayout()
        Me.gbBeeper.ResumeLayout(False)
        Me.gbBeeper.PerformLayout()
        Me.gbDisplayModus.ResumeLayout(False)
        Me.gbDisplayModus.PerformLayout()
        Me.gbKeylock.ResumeLayout(False)
        Me.gbKeylock.PerformLayout()
        Me.gbActions.ResumeLayout(False)
        Me.tpDeviceChannels.ResumeLayout(False)
        Me.gbCh1.ResumeLayout(False)
        Me.gbCh1.PerformLayout()
        CType(Me.sbCh1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbIEPECh1.ResumeLayout(False)
        Me.gbIEPECh1.PerformLayout()
        Me.gbOnCh1.ResumeLayout(False)
        Me.gbOnCh1.PerformLayout()
        Me.gbCh2.ResumeLayout(False)
        Me.gbCh2.PerformLayout()
        CType(Me.sbCh2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbIEPECh2.ResumeLayout(False)
        Me.gbIEPECh2.PerformLayout()
        Me.gbOnCh2.ResumeLayout(False)
        Me.gbOnCh2.PerformLayout()
        Me.gbCh7.ResumeLayout(False)
        Me.gbCh7.PerformLayout()
        CType(Me.sbCh7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbIEPECh7.ResumeLayout(False)
        Me.gbIEPECh7.PerformLayout()
        Me.gbOnCh7.ResumeLayout(False)
        Me.gbOnCh7.PerformLayout()
        Me.gbCh6.ResumeLayout(False)
        Me.gbCh6.PerformLayout()
        CType(Me.sbCh6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbIEPECh6.ResumeLayout(False)
        Me.gbIEPECh6.PerformLayout()
        Me.gbOnCh6.ResumeLayout(False)
        Me.gbOnCh6.PerformLayout()
        Me.gbCh3.ResumeLayout(False)
        Me.gbCh3.PerformLayout()
        CType(Me.sbCh3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbIEPECh3.ResumeLayout(False)
        Me.gbIEPECh3.PerformLayout()
        Me.gbOnCh3.ResumeLayout(False)
        Me.gbOnCh3.PerformLayout()
        Me.gbCh8.ResumeLayout(False)
        Me.gbCh8.PerformLayout()
        CType(Me.sbCh8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbIEPECh8.ResumeLayout(False)
        Me.gbIEPECh8.PerformLayout()
        Me.gbOnCh8.ResumeLayout(False)
        Me.gbOnCh8.PerformLayout()
        Me.gbCh5.ResumeLayout(False)
        Me.gbCh5.PerformLayout()
        CType(Me.sbCh5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbIEPECh5.ResumeLayout(False)
        Me.gbIEPECh5.PerformLayout()
        Me.gbOnCh5.ResumeLayout(False)
        Me.gbOnCh5.PerformLayout()
        Me.gbCh4.ResumeLayout(False)
        Me.gbCh4.PerformLayout()
        CType(Me.sbCh4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbIEPECh4.ResumeLayout(False)
        Me.gbIEPECh4.PerformLayout()
        Me.gbOnCh4.ResumeLayout(False)
        Me.gbOnCh4.PerformLayout()
        Me.tpChannels.ResumeLayout(False)
        CType(Me.dgvChannels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.msFormMain.ResumeLayout(False)
        Me.msFormMain.PerformLayout()
        Me.ssFormMain.ResumeLayout(False)
        Me.ssFormMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
