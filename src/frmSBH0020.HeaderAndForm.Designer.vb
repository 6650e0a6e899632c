Partial Class frmSBH0020
    Inherits UmaViewNext.frmUmaBase

    '注意: 以下のプロシージャは Windows Form デザイナーで必要です。
    'Windows Form デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.lblJoken)
        Me.pnlHeader.Controls.Add(Me.lblBasho)
        Me.pnlHeader.Controls.Add(Me.lblGrade)
        Me.pnlHeader.Controls.Add(Me.lblTime)
        Me.pnlHeader.Controls.Add(Me.lblKyori)
        Me.pnlHeader.Controls.Add(Me.lblBaba)
        Me.pnlHeader.Controls.Add(Me.AmsLabel2)
        Me.pnlHeader.Controls.Add(Me.AmsLabel1)
        Me.pnlHeader.Controls.Add(Me.lblTenki)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(1008, 42)
        Me.pnlHeader.TabIndex = 0
        '
        'btnWIN5Joho
        '
        Me.btnWIN5Joho.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnWIN5Joho.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnWIN5Joho.ForeColor = System.Drawing.Color.Green
        Me.btnWIN5Joho.Location = New System.Drawing.Point(957, 1)
        Me.btnWIN5Joho.Name = "btnWIN5Joho"
        Me.btnWIN5Joho.Size = New System.Drawing.Size(40, 20)
        Me.btnWIN5Joho.TabIndex = 10
        Me.btnWIN5Joho.Text = "WIN5"
        Me.btnWIN5Joho.UseVisualStyleBackColor = True
        '
        'lblChushi
        '
        Me.lblChushi.BackColor = System.Drawing.Color.Red
        Me.lblChushi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblChushi.ForeColor = System.Drawing.Color.White
        Me.lblChushi.Location = New System.Drawing.Point(2, 4)
        Me.lblChushi.Name = "lblChushi"
        Me.lblChushi.Size = New System.Drawing.Size(18, 35)
        Me.lblChushi.TabIndex = 1
        Me.lblChushi.Text = "中止"
        Me.lblChushi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCourseJoho
        '
        Me.btnCourseJoho.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCourseJoho.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCourseJoho.Location = New System.Drawing.Point(811, 1)
        Me.btnCourseJoho.Name = "btnCourseJoho"
        Me.btnCourseJoho.Size = New System.Drawing.Size(74, 20)
        Me.btnCourseJoho.TabIndex = 9
        Me.btnCourseJoho.Text = "コース情報"
        Me.btnCourseJoho.UseVisualStyleBackColor = True
        '
        'btnRaceJoho
        '
        Me.btnRaceJoho.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRaceJoho.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRaceJoho.Location = New System.Drawing.Point(884, 1)
        Me.btnRaceJoho.Name = "btnRaceJoho"
        Me.btnRaceJoho.Size = New System.Drawing.Size(74, 20)
        Me.btnRaceJoho.TabIndex = 9
        Me.btnRaceJoho.Text = "レース情報"
        Me.btnRaceJoho.UseVisualStyleBackColor = True
        '
        'lblKikan
        '
        Me.lblKikan.BackColor = System.Drawing.SystemColors.Control
        Me.lblKikan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblKikan.Location = New System.Drawing.Point(25, 3)
        Me.lblKikan.Name = "lblKikan"
        Me.lblKikan.Size = New System.Drawing.Size(91, 19)
        Me.lblKikan.TabIndex = 1
        Me.lblKikan.Text = "2014/09/06(土)"
        Me.lblKikan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourse
        '
        Me.lblCourse.BackColor = System.Drawing.SystemColors.Control
        Me.lblCourse.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblCourse.Location = New System.Drawing.Point(25, 22)
        Me.lblCourse.Name = "lblCourse"
        Me.lblCourse.Size = New System.Drawing.Size(977, 19)
        Me.lblCourse.TabIndex = 1
        Me.lblCourse.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５6"
        Me.lblCourse.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJoken
        '
        Me.lblJoken.BackColor = System.Drawing.SystemColors.Control
        Me.lblJoken.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblJoken.Location = New System.Drawing.Point(990, 4)
        Me.lblJoken.Name = "lblJoken"
        Me.lblJoken.Size = New System.Drawing.Size(10, 19)
        Me.lblJoken.TabIndex = 1
        Me.lblJoken.Text = "3歳以上1600万下・ハンデ"
        Me.lblJoken.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblJoken.Visible = False
        '
        'lblBasho
        '
        Me.lblBasho.BackColor = System.Drawing.SystemColors.Control
        Me.lblBasho.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblBasho.ForeColor = System.Drawing.Color.Blue
        Me.lblBasho.Location = New System.Drawing.Point(196, 3)
        Me.lblBasho.Name = "lblBasho"
        Me.lblBasho.Size = New System.Drawing.Size(231, 19)
        Me.lblBasho.TabIndex = 1
        Me.lblBasho.Text = "2回小倉11日目11R"
        Me.lblBasho.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGrade
        '
        Me.lblGrade.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrade.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGrade.ForeColor = System.Drawing.Color.Red
        Me.lblGrade.Location = New System.Drawing.Point(120, 3)
        Me.lblGrade.Name = "lblGrade"
        Me.lblGrade.Size = New System.Drawing.Size(70, 19)
        Me.lblGrade.TabIndex = 1
        Me.lblGrade.Text = "J・Jpn1"
        Me.lblGrade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTime.Location = New System.Drawing.Point(746, 3)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(60, 19)
        Me.lblTime.TabIndex = 1
        Me.lblTime.Text = "15:35発走"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKyori
        '
        Me.lblKyori.BackColor = System.Drawing.SystemColors.Control
        Me.lblKyori.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblKyori.Location = New System.Drawing.Point(430, 3)
        Me.lblKyori.Name = "lblKyori"
        Me.lblKyori.Size = New System.Drawing.Size(114, 19)
        Me.lblKyori.TabIndex = 1
        Me.lblKyori.Text = "芝右芝右芝右1200m"
        Me.lblKyori.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBaba
        '
        Me.lblBaba.BackColor = System.Drawing.SystemColors.Control
        Me.lblBaba.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblBaba.Location = New System.Drawing.Point(699, 3)
        Me.lblBaba.Name = "lblBaba"
        Me.lblBaba.Size = New System.Drawing.Size(36, 19)
        Me.lblBaba.TabIndex = 1
        Me.lblBaba.Text = "稍重"
        Me.lblBaba.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AmsLabel2
        '
        Me.AmsLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.AmsLabel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsLabel2.Location = New System.Drawing.Point(654, 3)
        Me.AmsLabel2.Name = "AmsLabel2"
        Me.AmsLabel2.Size = New System.Drawing.Size(42, 19)
        Me.AmsLabel2.TabIndex = 1
        Me.AmsLabel2.Text = "状態："
        Me.AmsLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AmsLabel1
        '
        Me.AmsLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.AmsLabel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsLabel1.Location = New System.Drawing.Point(556, 3)
        Me.AmsLabel1.Name = "AmsLabel1"
        Me.AmsLabel1.Size = New System.Drawing.Size(42, 19)
        Me.AmsLabel1.TabIndex = 1
        Me.AmsLabel1.Text = "天候："
        Me.AmsLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTenki
        '
        Me.lblTenki.BackColor = System.Drawing.SystemColors.Control
        Me.lblTenki.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTenki.Location = New System.Drawing.Point(601, 3)
        Me.lblTenki.Name = "lblTenki"
        Me.lblTenki.Size = New System.Drawing.Size(36, 19)
        Me.lblTenki.TabIndex = 1
        Me.lblTenki.Text = "晴れ"
        Me.lblTenki.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmSBH0020
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 580)
        Me.Controls.Add(Me.pnlButtton)
        Me.Controls.Add(Me.pnlHeader)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frmSBH0020"
        Me.Text = "出馬表"
        Me.pnlButtton.ResumeLayout(False)
        Me.pnlTateShutsubahyoBase.ResumeLayout(False)
        Me.pnlTateOdds1.ResumeLayout(False)
        CType(Me.dgvTateOddsWide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTateOddsUmaren, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTateOddsWakuren, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTateOddsTanFuku, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTateYoso.ResumeLayout(False)
        CType(Me.dgvTateHedYoso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTateYoso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTateKekka.ResumeLayout(False)
        CType(Me.dgvTateHedKekka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTateKekka, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTateChakudosu.ResumeLayout(False)
        CType(Me.dgvTateHedChakudosu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTateChakudosu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTateOdds2.ResumeLayout(False)
        CType(Me.dgvTateOdds3rentan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTateOdds3Renfuku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTateOddsUmatan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTateHarai.ResumeLayout(False)
        Me.pnlTateShutsubahyo.ResumeLayout(False)
        CType(Me.dgvTateHedShutsubahyo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTateShutsubahyo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTateZensoJoho.ResumeLayout(False)
        CType(Me.dgvTateHedZensoJoho, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTateZensoJoho, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlUmabanHeader.ResumeLayout(False)
        Me.pnlUmabanHeader.PerformLayout()
        CType(Me.picBlinkerHed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTateShutsubahyoMain.ResumeLayout(False)
        Me.pnlYokoShutsubahyoBase.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
