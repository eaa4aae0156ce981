Partial Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart19()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRPPreferences))
        Me.Label92.Location = New System.Drawing.Point(16, 88)
        Me.Label92.Name = "Label92"
        Me.Label92.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label92.Size = New System.Drawing.Size(78, 17)
        Me.Label92.TabIndex = 524
        Me.Label92.Text = "Search 02:"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.SystemColors.Control
        Me.Label93.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label93.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label93.Location = New System.Drawing.Point(16, 114)
        Me.Label93.Name = "Label93"
        Me.Label93.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label93.Size = New System.Drawing.Size(78, 17)
        Me.Label93.TabIndex = 523
        Me.Label93.Text = "Search 03:"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.SystemColors.Control
        Me.Label94.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label94.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label94.Location = New System.Drawing.Point(16, 140)
        Me.Label94.Name = "Label94"
        Me.Label94.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label94.Size = New System.Drawing.Size(78, 17)
        Me.Label94.TabIndex = 522
        Me.Label94.Text = "Search 04:"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.SystemColors.Control
        Me.Label95.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label95.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label95.Location = New System.Drawing.Point(16, 397)
        Me.Label95.Name = "Label95"
        Me.Label95.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label95.Size = New System.Drawing.Size(78, 17)
        Me.Label95.TabIndex = 521
        Me.Label95.Text = "Search 14:"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.SystemColors.Control
        Me.Label96.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label96.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label96.Location = New System.Drawing.Point(16, 371)
        Me.Label96.Name = "Label96"
        Me.Label96.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label96.Size = New System.Drawing.Size(78, 17)
        Me.Label96.TabIndex = 520
        Me.Label96.Text = "Search 13:"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.SystemColors.Control
        Me.Label97.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label97.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label97.Location = New System.Drawing.Point(16, 345)
        Me.Label97.Name = "Label97"
        Me.Label97.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label97.Size = New System.Drawing.Size(78, 17)
        Me.Label97.TabIndex = 519
        Me.Label97.Text = "Search 12:"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.SystemColors.Control
        Me.Label98.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label98.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label98.Location = New System.Drawing.Point(16, 165)
        Me.Label98.Name = "Label98"
        Me.Label98.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label98.Size = New System.Drawing.Size(78, 17)
        Me.Label98.TabIndex = 518
        Me.Label98.Text = "Search 05:"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TimerSync
        '
        Me.TimerSync.Interval = 20000
        '
        'TimerUser
        '
        Me.TimerUser.Interval = 6000
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Cyan
        Me.Panel1.Controls.Add(Me.Label402)
        Me.Panel1.Controls.Add(Me.lstDB)
        Me.Panel1.Location = New System.Drawing.Point(380, 334)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 199)
        Me.Panel1.TabIndex = 1544
        Me.Panel1.Visible = False
        '
        'Label402
        '
        Me.Label402.BackColor = System.Drawing.Color.Transparent
        Me.Label402.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label402.Location = New System.Drawing.Point(10, 21)
        Me.Label402.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label402.Name = "Label402"
        Me.Label402.Size = New System.Drawing.Size(458, 39)
        Me.Label402.TabIndex = 182
        Me.Label402.Text = "Select which database you want to look at:"
        Me.Label402.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstDB
        '
        Me.lstDB.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDB.FormattingEnabled = True
        Me.lstDB.ItemHeight = 17
        Me.lstDB.Location = New System.Drawing.Point(36, 66)
        Me.lstDB.Margin = New System.Windows.Forms.Padding(4)
        Me.lstDB.Name = "lstDB"
        Me.lstDB.Size = New System.Drawing.Size(404, 106)
        Me.lstDB.TabIndex = 137
        Me.lstDB.TabStop = False
        '
        'chkActivateSubPrime1
        '
        Me.chkActivateSubPrime1.AutoSize = True
        Me.chkActivateSubPrime1.BackColor = System.Drawing.Color.Transparent
        Me.chkActivateSubPrime1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkActivateSubPrime1.Location = New System.Drawing.Point(879, 18)
        Me.chkActivateSubPrime1.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateSubPrime1.Name = "chkActivateSubPrime1"
        Me.chkActivateSubPrime1.Size = New System.Drawing.Size(241, 22)
        Me.chkActivateSubPrime1.TabIndex = 1617
        Me.chkActivateSubPrime1.TabStop = False
        Me.chkActivateSubPrime1.Text = "Activate Sub Prime Searches #1"
        Me.chkActivateSubPrime1.UseVisualStyleBackColor = False
        '
        'frmRPPreferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackgroundImage = My.Resources.Resources.lgrey016
        Me.ClientSize = New System.Drawing.Size(1260, 880)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblPreferencesMainHeader)
        Me.Controls.Add(Me.cmdSave)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmRPPreferences"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RecoveryPro - Preferences"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.TabControl1.ResumeLayout(False)
        Me.TabCompanyInfo.ResumeLayout(False)
        Me.TabCompanyInfo.PerformLayout()
        Me.TabCollectionLetters.ResumeLayout(False)
        Me.TabCollectionLetters.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.TabJudgmentLetters.ResumeLayout(False)
        Me.TabJudgmentLetters.PerformLayout()
        Me.Panel45.ResumeLayout(False)
        Me.Panel45.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.TabSolicitationLetters.ResumeLayout(False)
        Me.TabSolicitationLetters.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.Panel29.ResumeLayout(False)
        Me.Panel29.PerformLayout()
        Me.Panel30.ResumeLayout(False)
        Me.Panel30.PerformLayout()
        Me.Panel31.ResumeLayout(False)
        Me.Panel31.PerformLayout()
        Me.Panel32.ResumeLayout(False)
        Me.Panel32.PerformLayout()
        Me.Panel33.ResumeLayout(False)
        Me.Panel33.PerformLayout()
        Me.Panel34.ResumeLayout(False)
        Me.Panel34.PerformLayout()
        Me.Panel35.ResumeLayout(False)
        Me.Panel35.PerformLayout()
        Me.Panel36.ResumeLayout(False)
        Me.Panel36.PerformLayout()
        Me.TabNonScheduled.ResumeLayout(False)
        Me.TabNonScheduled.PerformLayout()
        Me.TabSearches.ResumeLayout(False)
        Me.TabSearches.PerformLayout()
        Me.TabClientWatch.ResumeLayout(False)
        Me.pnlClientWatch.ResumeLayout(False)
        Me.pnlClientWatch.PerformLayout()
        Me.TabDefaultSettings.ResumeLayout(False)
        Me.TabDefaultSettings.PerformLayout()
        Me.TabUserDefined1.ResumeLayout(False)
        Me.pnlUserDefined.ResumeLayout(False)
        Me.pnlUserDefined.PerformLayout()
        Me.TabUserDefined2.ResumeLayout(False)
        Me.Panel37.ResumeLayout(False)
        Me.Panel37.PerformLayout()
        Me.Panel40.ResumeLayout(False)
        Me.Panel40.PerformLayout()
        Me.Panel43.ResumeLayout(False)
        Me.Panel43.PerformLayout()
        Me.Panel42.ResumeLayout(False)
        Me.Panel42.PerformLayout()
        Me.TabStatus.ResumeLayout(False)
        Me.pnlStatus1.ResumeLayout(False)
        Me.pnlStatus1.PerformLayout()
        Me.TabJudgmentType_CollectionAccountType.ResumeLayout(False)
        Me.Panel38.ResumeLayout(False)
        Me.Panel38.PerformLayout()
        Me.TabArbLetters.ResumeLayout(False)
        Me.panelcover.ResumeLayout(False)
        Me.panelcover.PerformLayout()
        Me.TabUsers.ResumeLayout(False)
        Me.pnlUsers.ResumeLayout(False)
        Me.pnlUsers.PerformLayout()
        Me.Panel46.ResumeLayout(False)
        Me.Panel46.PerformLayout()
        Me.TabOnlineDB.ResumeLayout(False)
        Me.pnlOnlineDB.ResumeLayout(False)
        Me.pnlOnlineDB.PerformLayout()
        Me.Panel41.ResumeLayout(False)
        Me.Panel41.PerformLayout()
        Me.TabRemoteCollectors.ResumeLayout(False)
        Me.pnlRemote.ResumeLayout(False)
        Me.pnlRemote.PerformLayout()
        Me.TabStateRates.ResumeLayout(False)
        Me.pnlStateInterest.ResumeLayout(False)
        Me.pnlStateInterest.PerformLayout()
        Me.TabColors.ResumeLayout(False)
        Me.pnlColors.ResumeLayout(False)
        Me.pnlColors.PerformLayout()
        Me.TabOther.ResumeLayout(False)
        Me.pnlOther.ResumeLayout(False)
        Me.pnlOther.PerformLayout()
        Me.TabOtherScreens.ResumeLayout(False)
        Me.pnlOtherScreens.ResumeLayout(False)
        Me.pnlOtherScreens.PerformLayout()
        Me.TabPaidSearches.ResumeLayout(False)
        Me.pnlSubPrime.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabSubprimeReports.ResumeLayout(False)
        Me.TabSubprimeReports.PerformLayout()
        Me.TabSubprimeReports2.ResumeLayout(False)
        Me.TabSubprimeReports2.PerformLayout()
        Me.TabEmployment1.ResumeLayout(False)
        Me.TabEmployment1.PerformLayout()
        Me.TabEmployment2.ResumeLayout(False)
        Me.TabEmployment2.PerformLayout()
        Me.TabEmployment3.ResumeLayout(False)
        Me.TabEmployment3.PerformLayout()
        Me.TabEmployment4.ResumeLayout(False)
        Me.TabEmployment4.PerformLayout()
        Me.TabUserPools.ResumeLayout(False)
        Me.pnlUserPools.ResumeLayout(False)
        Me.pnlUserPools.PerformLayout()
        Me.Panel39.ResumeLayout(False)
        Me.Panel39.PerformLayout()
        Me.TabDebtPools.ResumeLayout(False)
        Me.pnlDebtPools.ResumeLayout(False)
        Me.pnlDebtPools.PerformLayout()
        Me.TabLetterHead.ResumeLayout(False)
        Me.pnlLetterHeads.ResumeLayout(False)
        Me.pnlLetterHeads.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
