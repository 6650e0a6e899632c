Partial Class frmRCE0010
    Inherits UmaViewNext.frmUmaBase

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblKikan = New AMSControl.AMSLabel(Me.components)
        Me.lblCourse = New AMSControl.AMSLabel(Me.components)
        Me.lblBasho = New AMSControl.AMSLabel(Me.components)
        Me.lblGrade = New AMSControl.AMSLabel(Me.components)
        Me.lblTime = New AMSControl.AMSLabel(Me.components)
        Me.lblFukashokin4 = New AMSControl.AMSLabel(Me.components)
        Me.lblFukashokin5 = New AMSControl.AMSLabel(Me.components)
        Me.lblFukashokin2 = New AMSControl.AMSLabel(Me.components)
        Me.lblFukashokin3 = New AMSControl.AMSLabel(Me.components)
        Me.lblG1Chokyoshimei3 = New AMSControl.AMSLabel(Me.components)
        Me.lblG1Chokyoshimei2 = New AMSControl.AMSLabel(Me.components)
        Me.lblG1Chokyoshimei = New AMSControl.AMSLabel(Me.components)
        Me.lblG1Kishumei3 = New AMSControl.AMSLabel(Me.components)
        Me.lblG1Kishumei2 = New AMSControl.AMSLabel(Me.components)
        Me.lblG1Kishumei = New AMSControl.AMSLabel(Me.components)
        Me.lblG1Bamei3 = New AMSControl.AMSLabel(Me.components)
        Me.lblG1Bamei2 = New AMSControl.AMSLabel(Me.components)
        Me.lblG1Futan3 = New AMSControl.AMSLabel(Me.components)
        Me.lblG1Bamei = New AMSControl.AMSLabel(Me.components)
        Me.lblG1Futan2 = New AMSControl.AMSLabel(Me.components)
        Me.lblG1RaceInfo = New AMSControl.AMSLabel(Me.components)
        Me.lblG1Futan = New AMSControl.AMSLabel(Me.components)
        Me.lblG1Day = New AMSControl.AMSLabel(Me.components)
        Me.lblG1Time = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseChokyoshimei3 = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseChokyoshimei2 = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseChokyoshimei = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseKishumei3 = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseKishumei2 = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseKishumei = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseBamei3 = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseBamei2 = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseFutan3 = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseBamei = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseFutan2 = New AMSControl.AMSLabel(Me.components)
        Me.lblG1RaceNm = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseRaceNm = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseRaceInfo = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseFutan = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseDay = New AMSControl.AMSLabel(Me.components)
        Me.lblG1Grade = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseGrade = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseTime = New AMSControl.AMSLabel(Me.components)
        Me.lblFukashokin1 = New AMSControl.AMSLabel(Me.components)
        Me.lblNyusenTosu = New AMSControl.AMSLabel(Me.components)
        Me.lblShussoTosu = New AMSControl.AMSLabel(Me.components)
        Me.lblTorokuTosu = New AMSControl.AMSLabel(Me.components)
        Me.lblHonshokin7 = New AMSControl.AMSLabel(Me.components)
        Me.lblHonshokin4 = New AMSControl.AMSLabel(Me.components)
        Me.lblHonshokin5 = New AMSControl.AMSLabel(Me.components)
        Me.lblHonshokin6 = New AMSControl.AMSLabel(Me.components)
        Me.lblHonshokin2 = New AMSControl.AMSLabel(Me.components)
        Me.lblHonshokin3 = New AMSControl.AMSLabel(Me.components)
        Me.lblHonshokin1 = New AMSControl.AMSLabel(Me.components)
        Me.lblG1Track = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseTrack = New AMSControl.AMSLabel(Me.components)
        Me.lblG1Baba = New AMSControl.AMSLabel(Me.components)
        Me.lblKyori = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseBaba = New AMSControl.AMSLabel(Me.components)
        Me.lblBaba = New AMSControl.AMSLabel(Me.components)
        Me.AmsLabel5 = New AMSControl.AMSLabel(Me.components)
        Me.lblG1TimeInfo = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseTimeInfo = New AMSControl.AMSLabel(Me.components)
        Me.lblRecordJoho = New AMSControl.AMSLabel(Me.components)
        Me.lblCrs = New AMSControl.AMSLabel(Me.components)
        Me.lblG1 = New AMSControl.AMSLabel(Me.components)
        Me.lblFukaJoho = New AMSControl.AMSLabel(Me.components)
        Me.lblHonJoho = New AMSControl.AMSLabel(Me.components)
        Me.lblG1Tenko = New AMSControl.AMSLabel(Me.components)
        Me.AmsLabel6 = New AMSControl.AMSLabel(Me.components)
        Me.lblCourseTenko = New AMSControl.AMSLabel(Me.components)
        Me.lblTenki = New AMSControl.AMSLabel(Me.components)
        Me.lblNyusenlbl = New AMSControl.AMSLabel(Me.components)
        Me.lblshussolbl = New AMSControl.AMSLabel(Me.components)
        Me.lblFukaShokin = New AMSControl.AMSLabel(Me.components)
        Me.lblHedGCyokyoshi = New AMSControl.AMSLabel(Me.components)
        Me.lblHedCCyokyoshi = New AMSControl.AMSLabel(Me.components)
        Me.lblHedGKisyu = New AMSControl.AMSLabel(Me.components)
        Me.lblHedCKisyu = New AMSControl.AMSLabel(Me.components)
        Me.lblHedGUma = New AMSControl.AMSLabel(Me.components)
        Me.lblHedCUma = New AMSControl.AMSLabel(Me.components)
        Me.lblHedGFutan = New AMSControl.AMSLabel(Me.components)
        Me.lblHedCFutan = New AMSControl.AMSLabel(Me.components)
        Me.lblTorokulbl = New AMSControl.AMSLabel(Me.components)
        Me.lblHonshokin = New AMSControl.AMSLabel(Me.components)
        Me.cmdClose = New AMSControl.AMSButton(Me.components)
        Me.AmsLabel1 = New AMSControl.AMSLabel(Me.components)
        Me.AmsLabel2 = New AMSControl.AMSLabel(Me.components)
        Me.AmsLabel3 = New AMSControl.AMSLabel(Me.components)
        Me.AmsLabel4 = New AMSControl.AMSLabel(Me.components)
        Me.lblTani = New AMSControl.AMSLabel(Me.components)
        Me.SuspendLayout()
        '
        'lblKikan
        '
        Me.lblKikan.BackColor = System.Drawing.SystemColors.Control
        Me.lblKikan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblKikan.Location = New System.Drawing.Point(3, 15)
        Me.lblKikan.Name = "lblKikan"
        Me.lblKikan.Size = New System.Drawing.Size(91, 19)
        Me.lblKikan.TabIndex = 9
        Me.lblKikan.Text = "2014/09/06(土)"
        Me.lblKikan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourse
        '
        Me.lblCourse.BackColor = System.Drawing.SystemColors.Control
        Me.lblCourse.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblCourse.Location = New System.Drawing.Point(3, 34)
        Me.lblCourse.Name = "lblCourse"
        Me.lblCourse.Size = New System.Drawing.Size(552, 19)
        Me.lblCourse.TabIndex = 10
        Me.lblCourse.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５6"
        Me.lblCourse.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBasho
        '
        Me.lblBasho.BackColor = System.Drawing.SystemColors.Control
        Me.lblBasho.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblBasho.ForeColor = System.Drawing.Color.Blue
        Me.lblBasho.Location = New System.Drawing.Point(174, 15)
        Me.lblBasho.Name = "lblBasho"
        Me.lblBasho.Size = New System.Drawing.Size(231, 19)
        Me.lblBasho.TabIndex = 11
        Me.lblBasho.Text = "2回小倉11日目11R"
        Me.lblBasho.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGrade
        '
        Me.lblGrade.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrade.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGrade.ForeColor = System.Drawing.Color.Red
        Me.lblGrade.Location = New System.Drawing.Point(98, 15)
        Me.lblGrade.Name = "lblGrade"
        Me.lblGrade.Size = New System.Drawing.Size(70, 19)
        Me.lblGrade.TabIndex = 12
        Me.lblGrade.Text = "J・Jpn1"
        Me.lblGrade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTime.Location = New System.Drawing.Point(374, 60)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(62, 19)
        Me.lblTime.TabIndex = 13
        Me.lblTime.Text = "15:35発走"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFukashokin4
        '
        Me.lblFukashokin4.BackColor = System.Drawing.Color.White
        Me.lblFukashokin4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukashokin4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukashokin4.Location = New System.Drawing.Point(240, 134)
        Me.lblFukashokin4.Name = "lblFukashokin4"
        Me.lblFukashokin4.Size = New System.Drawing.Size(75, 17)
        Me.lblFukashokin4.TabIndex = 14
        Me.lblFukashokin4.Text = "88,888,888"
        Me.lblFukashokin4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFukashokin5
        '
        Me.lblFukashokin5.BackColor = System.Drawing.Color.White
        Me.lblFukashokin5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukashokin5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukashokin5.Location = New System.Drawing.Point(314, 134)
        Me.lblFukashokin5.Name = "lblFukashokin5"
        Me.lblFukashokin5.Size = New System.Drawing.Size(75, 17)
        Me.lblFukashokin5.TabIndex = 14
        Me.lblFukashokin5.Text = "88,888,888"
        Me.lblFukashokin5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFukashokin2
        '
        Me.lblFukashokin2.BackColor = System.Drawing.Color.White
        Me.lblFukashokin2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukashokin2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukashokin2.Location = New System.Drawing.Point(92, 134)
        Me.lblFukashokin2.Name = "lblFukashokin2"
        Me.lblFukashokin2.Size = New System.Drawing.Size(75, 17)
        Me.lblFukashokin2.TabIndex = 14
        Me.lblFukashokin2.Text = "88,888,888"
        Me.lblFukashokin2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFukashokin3
        '
        Me.lblFukashokin3.BackColor = System.Drawing.Color.White
        Me.lblFukashokin3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukashokin3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukashokin3.Location = New System.Drawing.Point(166, 134)
        Me.lblFukashokin3.Name = "lblFukashokin3"
        Me.lblFukashokin3.Size = New System.Drawing.Size(75, 17)
        Me.lblFukashokin3.TabIndex = 14
        Me.lblFukashokin3.Text = "88,888,888"
        Me.lblFukashokin3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblG1Chokyoshimei3
        '
        Me.lblG1Chokyoshimei3.BackColor = System.Drawing.Color.White
        Me.lblG1Chokyoshimei3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblG1Chokyoshimei3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1Chokyoshimei3.Location = New System.Drawing.Point(408, 482)
        Me.lblG1Chokyoshimei3.Name = "lblG1Chokyoshimei3"
        Me.lblG1Chokyoshimei3.Size = New System.Drawing.Size(129, 17)
        Me.lblG1Chokyoshimei3.TabIndex = 14
        Me.lblG1Chokyoshimei3.Text = "あいうえおかきくけこ"
        Me.lblG1Chokyoshimei3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblG1Chokyoshimei2
        '
        Me.lblG1Chokyoshimei2.BackColor = System.Drawing.Color.White
        Me.lblG1Chokyoshimei2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblG1Chokyoshimei2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1Chokyoshimei2.Location = New System.Drawing.Point(408, 466)
        Me.lblG1Chokyoshimei2.Name = "lblG1Chokyoshimei2"
        Me.lblG1Chokyoshimei2.Size = New System.Drawing.Size(129, 17)
        Me.lblG1Chokyoshimei2.TabIndex = 14
        Me.lblG1Chokyoshimei2.Text = "あいうえおかきくけこ"
        Me.lblG1Chokyoshimei2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblG1Chokyoshimei
        '
        Me.lblG1Chokyoshimei.BackColor = System.Drawing.Color.White
        Me.lblG1Chokyoshimei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblG1Chokyoshimei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1Chokyoshimei.Location = New System.Drawing.Point(408, 450)
        Me.lblG1Chokyoshimei.Name = "lblG1Chokyoshimei"
        Me.lblG1Chokyoshimei.Size = New System.Drawing.Size(129, 17)
        Me.lblG1Chokyoshimei.TabIndex = 14
        Me.lblG1Chokyoshimei.Text = "あいうえおかきくけこ"
        Me.lblG1Chokyoshimei.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblG1Kishumei3
        '
        Me.lblG1Kishumei3.BackColor = System.Drawing.Color.White
        Me.lblG1Kishumei3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblG1Kishumei3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1Kishumei3.Location = New System.Drawing.Point(204, 482)
        Me.lblG1Kishumei3.Name = "lblG1Kishumei3"
        Me.lblG1Kishumei3.Size = New System.Drawing.Size(129, 17)
        Me.lblG1Kishumei3.TabIndex = 14
        Me.lblG1Kishumei3.Text = "あいうえおかきくけこ"
        Me.lblG1Kishumei3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblG1Kishumei2
        '
        Me.lblG1Kishumei2.BackColor = System.Drawing.Color.White
        Me.lblG1Kishumei2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblG1Kishumei2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1Kishumei2.Location = New System.Drawing.Point(204, 466)
        Me.lblG1Kishumei2.Name = "lblG1Kishumei2"
        Me.lblG1Kishumei2.Size = New System.Drawing.Size(129, 17)
        Me.lblG1Kishumei2.TabIndex = 14
        Me.lblG1Kishumei2.Text = "あいうえおかきくけこ"
        Me.lblG1Kishumei2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblG1Kishumei
        '
        Me.lblG1Kishumei.BackColor = System.Drawing.Color.White
        Me.lblG1Kishumei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblG1Kishumei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1Kishumei.Location = New System.Drawing.Point(204, 450)
        Me.lblG1Kishumei.Name = "lblG1Kishumei"
        Me.lblG1Kishumei.Size = New System.Drawing.Size(129, 17)
        Me.lblG1Kishumei.TabIndex = 14
        Me.lblG1Kishumei.Text = "あいうえおかきくけこ"
        Me.lblG1Kishumei.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblG1Bamei3
        '
        Me.lblG1Bamei3.BackColor = System.Drawing.Color.White
        Me.lblG1Bamei3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblG1Bamei3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1Bamei3.Location = New System.Drawing.Point(18, 482)
        Me.lblG1Bamei3.Name = "lblG1Bamei3"
        Me.lblG1Bamei3.Size = New System.Drawing.Size(187, 17)
        Me.lblG1Bamei3.TabIndex = 14
        Me.lblG1Bamei3.Text = "あいうえおかきくけこ"
        Me.lblG1Bamei3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblG1Bamei2
        '
        Me.lblG1Bamei2.BackColor = System.Drawing.Color.White
        Me.lblG1Bamei2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblG1Bamei2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1Bamei2.Location = New System.Drawing.Point(18, 466)
        Me.lblG1Bamei2.Name = "lblG1Bamei2"
        Me.lblG1Bamei2.Size = New System.Drawing.Size(187, 17)
        Me.lblG1Bamei2.TabIndex = 14
        Me.lblG1Bamei2.Text = "あいうえおかきくけこ"
        Me.lblG1Bamei2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblG1Futan3
        '
        Me.lblG1Futan3.BackColor = System.Drawing.Color.White
        Me.lblG1Futan3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblG1Futan3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1Futan3.Location = New System.Drawing.Point(332, 482)
        Me.lblG1Futan3.Name = "lblG1Futan3"
        Me.lblG1Futan3.Size = New System.Drawing.Size(77, 17)
        Me.lblG1Futan3.TabIndex = 14
        Me.lblG1Futan3.Text = "57.0kg"
        Me.lblG1Futan3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblG1Bamei
        '
        Me.lblG1Bamei.BackColor = System.Drawing.Color.White
        Me.lblG1Bamei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblG1Bamei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1Bamei.Location = New System.Drawing.Point(18, 450)
        Me.lblG1Bamei.Name = "lblG1Bamei"
        Me.lblG1Bamei.Size = New System.Drawing.Size(187, 17)
        Me.lblG1Bamei.TabIndex = 14
        Me.lblG1Bamei.Text = "あいうえおかきくけこ"
        Me.lblG1Bamei.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblG1Futan2
        '
        Me.lblG1Futan2.BackColor = System.Drawing.Color.White
        Me.lblG1Futan2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblG1Futan2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1Futan2.Location = New System.Drawing.Point(332, 466)
        Me.lblG1Futan2.Name = "lblG1Futan2"
        Me.lblG1Futan2.Size = New System.Drawing.Size(77, 17)
        Me.lblG1Futan2.TabIndex = 14
        Me.lblG1Futan2.Text = "57.0kg"
        Me.lblG1Futan2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblG1RaceInfo
        '
        Me.lblG1RaceInfo.BackColor = System.Drawing.SystemColors.Control
        Me.lblG1RaceInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1RaceInfo.Location = New System.Drawing.Point(173, 378)
        Me.lblG1RaceInfo.Name = "lblG1RaceInfo"
        Me.lblG1RaceInfo.Size = New System.Drawing.Size(364, 17)
        Me.lblG1RaceInfo.TabIndex = 14
        Me.lblG1RaceInfo.Text = "11R　第2回 札幌（地） 11日目"
        Me.lblG1RaceInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblG1Futan
        '
        Me.lblG1Futan.BackColor = System.Drawing.Color.White
        Me.lblG1Futan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblG1Futan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1Futan.Location = New System.Drawing.Point(332, 450)
        Me.lblG1Futan.Name = "lblG1Futan"
        Me.lblG1Futan.Size = New System.Drawing.Size(77, 17)
        Me.lblG1Futan.TabIndex = 14
        Me.lblG1Futan.Text = "57.0kg"
        Me.lblG1Futan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblG1Day
        '
        Me.lblG1Day.BackColor = System.Drawing.SystemColors.Control
        Me.lblG1Day.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1Day.Location = New System.Drawing.Point(18, 378)
        Me.lblG1Day.Name = "lblG1Day"
        Me.lblG1Day.Size = New System.Drawing.Size(93, 17)
        Me.lblG1Day.TabIndex = 14
        Me.lblG1Day.Text = "2014/09/06(土)"
        Me.lblG1Day.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblG1Time
        '
        Me.lblG1Time.BackColor = System.Drawing.SystemColors.Control
        Me.lblG1Time.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1Time.Location = New System.Drawing.Point(128, 361)
        Me.lblG1Time.Name = "lblG1Time"
        Me.lblG1Time.Size = New System.Drawing.Size(55, 17)
        Me.lblG1Time.TabIndex = 14
        Me.lblG1Time.Text = "2:22.1"
        Me.lblG1Time.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourseChokyoshimei3
        '
        Me.lblCourseChokyoshimei3.BackColor = System.Drawing.Color.White
        Me.lblCourseChokyoshimei3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCourseChokyoshimei3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseChokyoshimei3.Location = New System.Drawing.Point(408, 336)
        Me.lblCourseChokyoshimei3.Name = "lblCourseChokyoshimei3"
        Me.lblCourseChokyoshimei3.Size = New System.Drawing.Size(129, 17)
        Me.lblCourseChokyoshimei3.TabIndex = 14
        Me.lblCourseChokyoshimei3.Text = "あいうえおかきくけこ"
        Me.lblCourseChokyoshimei3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourseChokyoshimei2
        '
        Me.lblCourseChokyoshimei2.BackColor = System.Drawing.Color.White
        Me.lblCourseChokyoshimei2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCourseChokyoshimei2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseChokyoshimei2.Location = New System.Drawing.Point(408, 320)
        Me.lblCourseChokyoshimei2.Name = "lblCourseChokyoshimei2"
        Me.lblCourseChokyoshimei2.Size = New System.Drawing.Size(129, 17)
        Me.lblCourseChokyoshimei2.TabIndex = 14
        Me.lblCourseChokyoshimei2.Text = "あいうえおかきくけこ"
        Me.lblCourseChokyoshimei2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourseChokyoshimei
        '
        Me.lblCourseChokyoshimei.BackColor = System.Drawing.Color.White
        Me.lblCourseChokyoshimei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCourseChokyoshimei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseChokyoshimei.Location = New System.Drawing.Point(408, 304)
        Me.lblCourseChokyoshimei.Name = "lblCourseChokyoshimei"
        Me.lblCourseChokyoshimei.Size = New System.Drawing.Size(129, 17)
        Me.lblCourseChokyoshimei.TabIndex = 14
        Me.lblCourseChokyoshimei.Text = "あいうえおかきくけこ"
        Me.lblCourseChokyoshimei.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourseKishumei3
        '
        Me.lblCourseKishumei3.BackColor = System.Drawing.Color.White
        Me.lblCourseKishumei3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCourseKishumei3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseKishumei3.Location = New System.Drawing.Point(204, 336)
        Me.lblCourseKishumei3.Name = "lblCourseKishumei3"
        Me.lblCourseKishumei3.Size = New System.Drawing.Size(129, 17)
        Me.lblCourseKishumei3.TabIndex = 14
        Me.lblCourseKishumei3.Text = "あいうえおかきくけこ"
        Me.lblCourseKishumei3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourseKishumei2
        '
        Me.lblCourseKishumei2.BackColor = System.Drawing.Color.White
        Me.lblCourseKishumei2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCourseKishumei2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseKishumei2.Location = New System.Drawing.Point(204, 320)
        Me.lblCourseKishumei2.Name = "lblCourseKishumei2"
        Me.lblCourseKishumei2.Size = New System.Drawing.Size(129, 17)
        Me.lblCourseKishumei2.TabIndex = 14
        Me.lblCourseKishumei2.Text = "あいうえおかきくけこ"
        Me.lblCourseKishumei2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourseKishumei
        '
        Me.lblCourseKishumei.BackColor = System.Drawing.Color.White
        Me.lblCourseKishumei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCourseKishumei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseKishumei.Location = New System.Drawing.Point(204, 304)
        Me.lblCourseKishumei.Name = "lblCourseKishumei"
        Me.lblCourseKishumei.Size = New System.Drawing.Size(129, 17)
        Me.lblCourseKishumei.TabIndex = 14
        Me.lblCourseKishumei.Text = "あいうえおかきくけこ"
        Me.lblCourseKishumei.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourseBamei3
        '
        Me.lblCourseBamei3.BackColor = System.Drawing.Color.White
        Me.lblCourseBamei3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCourseBamei3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseBamei3.Location = New System.Drawing.Point(18, 336)
        Me.lblCourseBamei3.Name = "lblCourseBamei3"
        Me.lblCourseBamei3.Size = New System.Drawing.Size(187, 17)
        Me.lblCourseBamei3.TabIndex = 14
        Me.lblCourseBamei3.Text = "あいうえおかきくけこ"
        Me.lblCourseBamei3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourseBamei2
        '
        Me.lblCourseBamei2.BackColor = System.Drawing.Color.White
        Me.lblCourseBamei2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCourseBamei2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseBamei2.Location = New System.Drawing.Point(18, 320)
        Me.lblCourseBamei2.Name = "lblCourseBamei2"
        Me.lblCourseBamei2.Size = New System.Drawing.Size(187, 17)
        Me.lblCourseBamei2.TabIndex = 14
        Me.lblCourseBamei2.Text = "あいうえおかきくけこ"
        Me.lblCourseBamei2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourseFutan3
        '
        Me.lblCourseFutan3.BackColor = System.Drawing.Color.White
        Me.lblCourseFutan3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCourseFutan3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseFutan3.Location = New System.Drawing.Point(332, 336)
        Me.lblCourseFutan3.Name = "lblCourseFutan3"
        Me.lblCourseFutan3.Size = New System.Drawing.Size(77, 17)
        Me.lblCourseFutan3.TabIndex = 14
        Me.lblCourseFutan3.Text = "57.0kg"
        Me.lblCourseFutan3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCourseBamei
        '
        Me.lblCourseBamei.BackColor = System.Drawing.Color.White
        Me.lblCourseBamei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCourseBamei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseBamei.Location = New System.Drawing.Point(18, 304)
        Me.lblCourseBamei.Name = "lblCourseBamei"
        Me.lblCourseBamei.Size = New System.Drawing.Size(187, 17)
        Me.lblCourseBamei.TabIndex = 14
        Me.lblCourseBamei.Text = "あいうえおかきくけこ"
        Me.lblCourseBamei.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourseFutan2
        '
        Me.lblCourseFutan2.BackColor = System.Drawing.Color.White
        Me.lblCourseFutan2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCourseFutan2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseFutan2.Location = New System.Drawing.Point(332, 320)
        Me.lblCourseFutan2.Name = "lblCourseFutan2"
        Me.lblCourseFutan2.Size = New System.Drawing.Size(77, 17)
        Me.lblCourseFutan2.TabIndex = 14
        Me.lblCourseFutan2.Text = "57.0kg"
        Me.lblCourseFutan2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblG1RaceNm
        '
        Me.lblG1RaceNm.BackColor = System.Drawing.SystemColors.Control
        Me.lblG1RaceNm.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1RaceNm.Location = New System.Drawing.Point(18, 395)
        Me.lblG1RaceNm.Name = "lblG1RaceNm"
        Me.lblG1RaceNm.Size = New System.Drawing.Size(519, 17)
        Me.lblG1RaceNm.TabIndex = 14
        Me.lblG1RaceNm.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０"
        Me.lblG1RaceNm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourseRaceNm
        '
        Me.lblCourseRaceNm.BackColor = System.Drawing.SystemColors.Control
        Me.lblCourseRaceNm.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseRaceNm.Location = New System.Drawing.Point(18, 250)
        Me.lblCourseRaceNm.Name = "lblCourseRaceNm"
        Me.lblCourseRaceNm.Size = New System.Drawing.Size(519, 17)
        Me.lblCourseRaceNm.TabIndex = 14
        Me.lblCourseRaceNm.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０"
        Me.lblCourseRaceNm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourseRaceInfo
        '
        Me.lblCourseRaceInfo.BackColor = System.Drawing.SystemColors.Control
        Me.lblCourseRaceInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseRaceInfo.Location = New System.Drawing.Point(172, 232)
        Me.lblCourseRaceInfo.Name = "lblCourseRaceInfo"
        Me.lblCourseRaceInfo.Size = New System.Drawing.Size(365, 17)
        Me.lblCourseRaceInfo.TabIndex = 14
        Me.lblCourseRaceInfo.Text = "11R　第2回 札幌（地） 11日目"
        Me.lblCourseRaceInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourseFutan
        '
        Me.lblCourseFutan.BackColor = System.Drawing.Color.White
        Me.lblCourseFutan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCourseFutan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseFutan.Location = New System.Drawing.Point(332, 304)
        Me.lblCourseFutan.Name = "lblCourseFutan"
        Me.lblCourseFutan.Size = New System.Drawing.Size(77, 17)
        Me.lblCourseFutan.TabIndex = 14
        Me.lblCourseFutan.Text = "57.0kg"
        Me.lblCourseFutan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCourseDay
        '
        Me.lblCourseDay.BackColor = System.Drawing.SystemColors.Control
        Me.lblCourseDay.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseDay.Location = New System.Drawing.Point(18, 232)
        Me.lblCourseDay.Name = "lblCourseDay"
        Me.lblCourseDay.Size = New System.Drawing.Size(92, 17)
        Me.lblCourseDay.TabIndex = 14
        Me.lblCourseDay.Text = "2014/09/06(土)"
        Me.lblCourseDay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblG1Grade
        '
        Me.lblG1Grade.BackColor = System.Drawing.SystemColors.Control
        Me.lblG1Grade.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1Grade.Location = New System.Drawing.Point(117, 378)
        Me.lblG1Grade.Name = "lblG1Grade"
        Me.lblG1Grade.Size = New System.Drawing.Size(51, 17)
        Me.lblG1Grade.TabIndex = 14
        Me.lblG1Grade.Text = "J・Jpn3"
        Me.lblG1Grade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourseGrade
        '
        Me.lblCourseGrade.BackColor = System.Drawing.SystemColors.Control
        Me.lblCourseGrade.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseGrade.Location = New System.Drawing.Point(116, 232)
        Me.lblCourseGrade.Name = "lblCourseGrade"
        Me.lblCourseGrade.Size = New System.Drawing.Size(51, 17)
        Me.lblCourseGrade.TabIndex = 14
        Me.lblCourseGrade.Text = "J・Jpn3"
        Me.lblCourseGrade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourseTime
        '
        Me.lblCourseTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblCourseTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseTime.Location = New System.Drawing.Point(128, 215)
        Me.lblCourseTime.Name = "lblCourseTime"
        Me.lblCourseTime.Size = New System.Drawing.Size(55, 17)
        Me.lblCourseTime.TabIndex = 14
        Me.lblCourseTime.Text = "2:22.1"
        Me.lblCourseTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFukashokin1
        '
        Me.lblFukashokin1.BackColor = System.Drawing.Color.White
        Me.lblFukashokin1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukashokin1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukashokin1.Location = New System.Drawing.Point(18, 134)
        Me.lblFukashokin1.Name = "lblFukashokin1"
        Me.lblFukashokin1.Size = New System.Drawing.Size(75, 17)
        Me.lblFukashokin1.TabIndex = 14
        Me.lblFukashokin1.Text = "88,888,888"
        Me.lblFukashokin1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNyusenTosu
        '
        Me.lblNyusenTosu.BackColor = System.Drawing.Color.White
        Me.lblNyusenTosu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNyusenTosu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblNyusenTosu.Location = New System.Drawing.Point(166, 192)
        Me.lblNyusenTosu.Name = "lblNyusenTosu"
        Me.lblNyusenTosu.Size = New System.Drawing.Size(75, 17)
        Me.lblNyusenTosu.TabIndex = 14
        Me.lblNyusenTosu.Text = "88"
        Me.lblNyusenTosu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblShussoTosu
        '
        Me.lblShussoTosu.BackColor = System.Drawing.Color.White
        Me.lblShussoTosu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShussoTosu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblShussoTosu.Location = New System.Drawing.Point(92, 192)
        Me.lblShussoTosu.Name = "lblShussoTosu"
        Me.lblShussoTosu.Size = New System.Drawing.Size(75, 17)
        Me.lblShussoTosu.TabIndex = 14
        Me.lblShussoTosu.Text = "88"
        Me.lblShussoTosu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTorokuTosu
        '
        Me.lblTorokuTosu.BackColor = System.Drawing.Color.White
        Me.lblTorokuTosu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTorokuTosu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTorokuTosu.Location = New System.Drawing.Point(18, 192)
        Me.lblTorokuTosu.Name = "lblTorokuTosu"
        Me.lblTorokuTosu.Size = New System.Drawing.Size(75, 17)
        Me.lblTorokuTosu.TabIndex = 14
        Me.lblTorokuTosu.Text = "88"
        Me.lblTorokuTosu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHonshokin7
        '
        Me.lblHonshokin7.BackColor = System.Drawing.Color.White
        Me.lblHonshokin7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHonshokin7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHonshokin7.Location = New System.Drawing.Point(462, 102)
        Me.lblHonshokin7.Name = "lblHonshokin7"
        Me.lblHonshokin7.Size = New System.Drawing.Size(75, 17)
        Me.lblHonshokin7.TabIndex = 14
        Me.lblHonshokin7.Text = "88,888,888"
        Me.lblHonshokin7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHonshokin4
        '
        Me.lblHonshokin4.BackColor = System.Drawing.Color.White
        Me.lblHonshokin4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHonshokin4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHonshokin4.Location = New System.Drawing.Point(240, 102)
        Me.lblHonshokin4.Name = "lblHonshokin4"
        Me.lblHonshokin4.Size = New System.Drawing.Size(75, 17)
        Me.lblHonshokin4.TabIndex = 14
        Me.lblHonshokin4.Text = "88,888,888"
        Me.lblHonshokin4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHonshokin5
        '
        Me.lblHonshokin5.BackColor = System.Drawing.Color.White
        Me.lblHonshokin5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHonshokin5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHonshokin5.Location = New System.Drawing.Point(314, 102)
        Me.lblHonshokin5.Name = "lblHonshokin5"
        Me.lblHonshokin5.Size = New System.Drawing.Size(75, 17)
        Me.lblHonshokin5.TabIndex = 14
        Me.lblHonshokin5.Text = "88,888,888"
        Me.lblHonshokin5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHonshokin6
        '
        Me.lblHonshokin6.BackColor = System.Drawing.Color.White
        Me.lblHonshokin6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHonshokin6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHonshokin6.Location = New System.Drawing.Point(388, 102)
        Me.lblHonshokin6.Name = "lblHonshokin6"
        Me.lblHonshokin6.Size = New System.Drawing.Size(75, 17)
        Me.lblHonshokin6.TabIndex = 14
        Me.lblHonshokin6.Text = "88,888,888"
        Me.lblHonshokin6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHonshokin2
        '
        Me.lblHonshokin2.BackColor = System.Drawing.Color.White
        Me.lblHonshokin2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHonshokin2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHonshokin2.Location = New System.Drawing.Point(92, 102)
        Me.lblHonshokin2.Name = "lblHonshokin2"
        Me.lblHonshokin2.Size = New System.Drawing.Size(75, 17)
        Me.lblHonshokin2.TabIndex = 14
        Me.lblHonshokin2.Text = "88,888,888"
        Me.lblHonshokin2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHonshokin3
        '
        Me.lblHonshokin3.BackColor = System.Drawing.Color.White
        Me.lblHonshokin3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHonshokin3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHonshokin3.Location = New System.Drawing.Point(166, 102)
        Me.lblHonshokin3.Name = "lblHonshokin3"
        Me.lblHonshokin3.Size = New System.Drawing.Size(75, 17)
        Me.lblHonshokin3.TabIndex = 14
        Me.lblHonshokin3.Text = "88,888,888"
        Me.lblHonshokin3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHonshokin1
        '
        Me.lblHonshokin1.BackColor = System.Drawing.Color.White
        Me.lblHonshokin1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHonshokin1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHonshokin1.Location = New System.Drawing.Point(18, 102)
        Me.lblHonshokin1.Name = "lblHonshokin1"
        Me.lblHonshokin1.Size = New System.Drawing.Size(75, 17)
        Me.lblHonshokin1.TabIndex = 14
        Me.lblHonshokin1.Text = "88,888,888"
        Me.lblHonshokin1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblG1Track
        '
        Me.lblG1Track.BackColor = System.Drawing.SystemColors.Control
        Me.lblG1Track.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1Track.Location = New System.Drawing.Point(18, 413)
        Me.lblG1Track.Name = "lblG1Track"
        Me.lblG1Track.Size = New System.Drawing.Size(121, 17)
        Me.lblG1Track.TabIndex = 14
        Me.lblG1Track.Text = "芝・右内２周 1200m"
        Me.lblG1Track.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourseTrack
        '
        Me.lblCourseTrack.BackColor = System.Drawing.SystemColors.Control
        Me.lblCourseTrack.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseTrack.Location = New System.Drawing.Point(18, 267)
        Me.lblCourseTrack.Name = "lblCourseTrack"
        Me.lblCourseTrack.Size = New System.Drawing.Size(121, 17)
        Me.lblCourseTrack.TabIndex = 14
        Me.lblCourseTrack.Text = "芝・右内２周 1200m"
        Me.lblCourseTrack.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblG1Baba
        '
        Me.lblG1Baba.BackColor = System.Drawing.SystemColors.Control
        Me.lblG1Baba.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1Baba.Location = New System.Drawing.Point(301, 413)
        Me.lblG1Baba.Name = "lblG1Baba"
        Me.lblG1Baba.Size = New System.Drawing.Size(60, 19)
        Me.lblG1Baba.TabIndex = 15
        Me.lblG1Baba.Text = "稍重"
        Me.lblG1Baba.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKyori
        '
        Me.lblKyori.BackColor = System.Drawing.SystemColors.Control
        Me.lblKyori.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblKyori.Location = New System.Drawing.Point(18, 60)
        Me.lblKyori.Name = "lblKyori"
        Me.lblKyori.Size = New System.Drawing.Size(121, 19)
        Me.lblKyori.TabIndex = 14
        Me.lblKyori.Text = "芝右1200m"
        Me.lblKyori.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourseBaba
        '
        Me.lblCourseBaba.BackColor = System.Drawing.SystemColors.Control
        Me.lblCourseBaba.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseBaba.Location = New System.Drawing.Point(301, 267)
        Me.lblCourseBaba.Name = "lblCourseBaba"
        Me.lblCourseBaba.Size = New System.Drawing.Size(60, 19)
        Me.lblCourseBaba.TabIndex = 15
        Me.lblCourseBaba.Text = "稍重"
        Me.lblCourseBaba.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBaba
        '
        Me.lblBaba.BackColor = System.Drawing.SystemColors.Control
        Me.lblBaba.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblBaba.Location = New System.Drawing.Point(301, 60)
        Me.lblBaba.Name = "lblBaba"
        Me.lblBaba.Size = New System.Drawing.Size(60, 19)
        Me.lblBaba.TabIndex = 15
        Me.lblBaba.Text = "稍重"
        Me.lblBaba.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AmsLabel5
        '
        Me.AmsLabel5.BackColor = System.Drawing.SystemColors.Control
        Me.AmsLabel5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsLabel5.Location = New System.Drawing.Point(258, 267)
        Me.AmsLabel5.Name = "AmsLabel5"
        Me.AmsLabel5.Size = New System.Drawing.Size(42, 19)
        Me.AmsLabel5.TabIndex = 16
        Me.AmsLabel5.Text = "状態："
        Me.AmsLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblG1TimeInfo
        '
        Me.lblG1TimeInfo.BackColor = System.Drawing.SystemColors.Control
        Me.lblG1TimeInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1TimeInfo.Location = New System.Drawing.Point(206, 361)
        Me.lblG1TimeInfo.Name = "lblG1TimeInfo"
        Me.lblG1TimeInfo.Size = New System.Drawing.Size(108, 16)
        Me.lblG1TimeInfo.TabIndex = 17
        Me.lblG1TimeInfo.Text = "(参考タイム)"
        Me.lblG1TimeInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourseTimeInfo
        '
        Me.lblCourseTimeInfo.BackColor = System.Drawing.SystemColors.Control
        Me.lblCourseTimeInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseTimeInfo.Location = New System.Drawing.Point(206, 215)
        Me.lblCourseTimeInfo.Name = "lblCourseTimeInfo"
        Me.lblCourseTimeInfo.Size = New System.Drawing.Size(104, 16)
        Me.lblCourseTimeInfo.TabIndex = 17
        Me.lblCourseTimeInfo.Text = "(参考タイム)"
        Me.lblCourseTimeInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRecordJoho
        '
        Me.lblRecordJoho.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblRecordJoho.BackColor = System.Drawing.SystemColors.Control
        Me.lblRecordJoho.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblRecordJoho.Location = New System.Drawing.Point(4, 516)
        Me.lblRecordJoho.Name = "lblRecordJoho"
        Me.lblRecordJoho.Size = New System.Drawing.Size(251, 19)
        Me.lblRecordJoho.TabIndex = 17
        Me.lblRecordJoho.Text = "※レコードは最大3同着"
        Me.lblRecordJoho.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCrs
        '
        Me.lblCrs.BackColor = System.Drawing.SystemColors.Control
        Me.lblCrs.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCrs.Location = New System.Drawing.Point(6, 215)
        Me.lblCrs.Name = "lblCrs"
        Me.lblCrs.Size = New System.Drawing.Size(122, 17)
        Me.lblCrs.TabIndex = 17
        Me.lblCrs.Text = "コースレコード"
        Me.lblCrs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblG1
        '
        Me.lblG1.BackColor = System.Drawing.SystemColors.Control
        Me.lblG1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblG1.Location = New System.Drawing.Point(6, 361)
        Me.lblG1.Name = "lblG1"
        Me.lblG1.Size = New System.Drawing.Size(122, 17)
        Me.lblG1.TabIndex = 17
        Me.lblG1.Text = "G1レコード"
        Me.lblG1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFukaJoho
        '
        Me.lblFukaJoho.BackColor = System.Drawing.SystemColors.Control
        Me.lblFukaJoho.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukaJoho.Location = New System.Drawing.Point(305, 154)
        Me.lblFukaJoho.Name = "lblFukaJoho"
        Me.lblFukaJoho.Size = New System.Drawing.Size(211, 17)
        Me.lblFukaJoho.TabIndex = 17
        Me.lblFukaJoho.Text = "※付加賞金：1着～3着(最大3着3同着)"
        Me.lblFukaJoho.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHonJoho
        '
        Me.lblHonJoho.BackColor = System.Drawing.SystemColors.Control
        Me.lblHonJoho.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHonJoho.Location = New System.Drawing.Point(101, 154)
        Me.lblHonJoho.Name = "lblHonJoho"
        Me.lblHonJoho.Size = New System.Drawing.Size(202, 17)
        Me.lblHonJoho.TabIndex = 17
        Me.lblHonJoho.Text = "※本賞金：1着～5着(最大5着3同着)"
        Me.lblHonJoho.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblG1Tenko
        '
        Me.lblG1Tenko.BackColor = System.Drawing.SystemColors.Control
        Me.lblG1Tenko.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblG1Tenko.Location = New System.Drawing.Point(190, 413)
        Me.lblG1Tenko.Name = "lblG1Tenko"
        Me.lblG1Tenko.Size = New System.Drawing.Size(52, 19)
        Me.lblG1Tenko.TabIndex = 18
        Me.lblG1Tenko.Text = "晴れ"
        Me.lblG1Tenko.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AmsLabel6
        '
        Me.AmsLabel6.BackColor = System.Drawing.SystemColors.Control
        Me.AmsLabel6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsLabel6.Location = New System.Drawing.Point(149, 60)
        Me.AmsLabel6.Name = "AmsLabel6"
        Me.AmsLabel6.Size = New System.Drawing.Size(42, 19)
        Me.AmsLabel6.TabIndex = 17
        Me.AmsLabel6.Text = "天候："
        Me.AmsLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourseTenko
        '
        Me.lblCourseTenko.BackColor = System.Drawing.SystemColors.Control
        Me.lblCourseTenko.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCourseTenko.Location = New System.Drawing.Point(190, 267)
        Me.lblCourseTenko.Name = "lblCourseTenko"
        Me.lblCourseTenko.Size = New System.Drawing.Size(52, 19)
        Me.lblCourseTenko.TabIndex = 18
        Me.lblCourseTenko.Text = "晴れ"
        Me.lblCourseTenko.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTenki
        '
        Me.lblTenki.BackColor = System.Drawing.SystemColors.Control
        Me.lblTenki.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTenki.Location = New System.Drawing.Point(190, 60)
        Me.lblTenki.Name = "lblTenki"
        Me.lblTenki.Size = New System.Drawing.Size(52, 19)
        Me.lblTenki.TabIndex = 18
        Me.lblTenki.Text = "晴れ"
        Me.lblTenki.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNyusenlbl
        '
        Me.lblNyusenlbl.BackColor = System.Drawing.Color.Silver
        Me.lblNyusenlbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNyusenlbl.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNyusenlbl.Location = New System.Drawing.Point(166, 176)
        Me.lblNyusenlbl.Name = "lblNyusenlbl"
        Me.lblNyusenlbl.Size = New System.Drawing.Size(75, 17)
        Me.lblNyusenlbl.TabIndex = 2
        Me.lblNyusenlbl.Text = "入線頭数"
        Me.lblNyusenlbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblshussolbl
        '
        Me.lblshussolbl.BackColor = System.Drawing.Color.Silver
        Me.lblshussolbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblshussolbl.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblshussolbl.Location = New System.Drawing.Point(92, 176)
        Me.lblshussolbl.Name = "lblshussolbl"
        Me.lblshussolbl.Size = New System.Drawing.Size(75, 17)
        Me.lblshussolbl.TabIndex = 2
        Me.lblshussolbl.Text = "出走頭数"
        Me.lblshussolbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFukaShokin
        '
        Me.lblFukaShokin.BackColor = System.Drawing.Color.Silver
        Me.lblFukaShokin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukaShokin.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFukaShokin.Location = New System.Drawing.Point(18, 118)
        Me.lblFukaShokin.Name = "lblFukaShokin"
        Me.lblFukaShokin.Size = New System.Drawing.Size(371, 17)
        Me.lblFukaShokin.TabIndex = 2
        Me.lblFukaShokin.Text = "付加賞金"
        Me.lblFukaShokin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHedGCyokyoshi
        '
        Me.lblHedGCyokyoshi.BackColor = System.Drawing.Color.Silver
        Me.lblHedGCyokyoshi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHedGCyokyoshi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHedGCyokyoshi.Location = New System.Drawing.Point(408, COURSE_HEIGHT)
        Me.lblHedGCyokyoshi.Name = "lblHedGCyokyoshi"
        Me.lblHedGCyokyoshi.Size = New System.Drawing.Size(129, 17)
        Me.lblHedGCyokyoshi.TabIndex = 2
        Me.lblHedGCyokyoshi.Text = "調教師名"
        Me.lblHedGCyokyoshi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHedCCyokyoshi
        '
        Me.lblHedCCyokyoshi.BackColor = System.Drawing.Color.Silver
        Me.lblHedCCyokyoshi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHedCCyokyoshi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHedCCyokyoshi.Location = New System.Drawing.Point(408, 288)
        Me.lblHedCCyokyoshi.Name = "lblHedCCyokyoshi"
        Me.lblHedCCyokyoshi.Size = New System.Drawing.Size(129, 17)
        Me.lblHedCCyokyoshi.TabIndex = 2
        Me.lblHedCCyokyoshi.Text = "調教師名"
        Me.lblHedCCyokyoshi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHedGKisyu
        '
        Me.lblHedGKisyu.BackColor = System.Drawing.Color.Silver
        Me.lblHedGKisyu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHedGKisyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHedGKisyu.Location = New System.Drawing.Point(204, COURSE_HEIGHT)
        Me.lblHedGKisyu.Name = "lblHedGKisyu"
        Me.lblHedGKisyu.Size = New System.Drawing.Size(129, 17)
        Me.lblHedGKisyu.TabIndex = 2
        Me.lblHedGKisyu.Text = "騎手名"
        Me.lblHedGKisyu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHedCKisyu
        '
        Me.lblHedCKisyu.BackColor = System.Drawing.Color.Silver
        Me.lblHedCKisyu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHedCKisyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHedCKisyu.Location = New System.Drawing.Point(204, 288)
        Me.lblHedCKisyu.Name = "lblHedCKisyu"
        Me.lblHedCKisyu.Size = New System.Drawing.Size(129, 17)
        Me.lblHedCKisyu.TabIndex = 2
        Me.lblHedCKisyu.Text = "騎手名"
        Me.lblHedCKisyu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHedGUma
        '
        Me.lblHedGUma.BackColor = System.Drawing.Color.Silver
        Me.lblHedGUma.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHedGUma.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHedGUma.Location = New System.Drawing.Point(18, COURSE_HEIGHT)
        Me.lblHedGUma.Name = "lblHedGUma"
        Me.lblHedGUma.Size = New System.Drawing.Size(187, 17)
        Me.lblHedGUma.TabIndex = 2
        Me.lblHedGUma.Text = "馬名"
        Me.lblHedGUma.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHedCUma
        '
        Me.lblHedCUma.BackColor = System.Drawing.Color.Silver
        Me.lblHedCUma.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHedCUma.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHedCUma.Location = New System.Drawing.Point(18, 288)
        Me.lblHedCUma.Name = "lblHedCUma"
        Me.lblHedCUma.Size = New System.Drawing.Size(187, 17)
        Me.lblHedCUma.TabIndex = 2
        Me.lblHedCUma.Text = "馬名"
        Me.lblHedCUma.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHedGFutan
        '
        Me.lblHedGFutan.BackColor = System.Drawing.Color.Silver
        Me.lblHedGFutan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHedGFutan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHedGFutan.Location = New System.Drawing.Point(332, COURSE_HEIGHT)
        Me.lblHedGFutan.Name = "lblHedGFutan"
        Me.lblHedGFutan.Size = New System.Drawing.Size(77, 17)
        Me.lblHedGFutan.TabIndex = 2
        Me.lblHedGFutan.Text = "負担重量"
        Me.lblHedGFutan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHedCFutan
        '
        Me.lblHedCFutan.BackColor = System.Drawing.Color.Silver
        Me.lblHedCFutan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHedCFutan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHedCFutan.Location = New System.Drawing.Point(332, 288)
        Me.lblHedCFutan.Name = "lblHedCFutan"
        Me.lblHedCFutan.Size = New System.Drawing.Size(77, 17)
        Me.lblHedCFutan.TabIndex = 2
        Me.lblHedCFutan.Text = "負担重量"
        Me.lblHedCFutan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTorokulbl
        '
        Me.lblTorokulbl.BackColor = System.Drawing.Color.Silver
        Me.lblTorokulbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTorokulbl.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTorokulbl.Location = New System.Drawing.Point(18, 176)
        Me.lblTorokulbl.Name = "lblTorokulbl"
        Me.lblTorokulbl.Size = New System.Drawing.Size(75, 17)
        Me.lblTorokulbl.TabIndex = 2
        Me.lblTorokulbl.Text = "登録頭数"
        Me.lblTorokulbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHonshokin
        '
        Me.lblHonshokin.BackColor = System.Drawing.Color.Silver
        Me.lblHonshokin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHonshokin.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHonshokin.Location = New System.Drawing.Point(18, 86)
        Me.lblHonshokin.Name = "lblHonshokin"
        Me.lblHonshokin.Size = New System.Drawing.Size(519, 17)
        Me.lblHonshokin.TabIndex = 2
        Me.lblHonshokin.Text = "本賞金"
        Me.lblHonshokin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdClose.Location = New System.Drawing.Point(473, 512)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 8
        Me.cmdClose.TabStop = False
        Me.cmdClose.Text = "閉じる"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'AmsLabel1
        '
        Me.AmsLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.AmsLabel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsLabel1.Location = New System.Drawing.Point(149, 267)
        Me.AmsLabel1.Name = "AmsLabel1"
        Me.AmsLabel1.Size = New System.Drawing.Size(42, 19)
        Me.AmsLabel1.TabIndex = 17
        Me.AmsLabel1.Text = "天候："
        Me.AmsLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AmsLabel2
        '
        Me.AmsLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.AmsLabel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsLabel2.Location = New System.Drawing.Point(149, 413)
        Me.AmsLabel2.Name = "AmsLabel2"
        Me.AmsLabel2.Size = New System.Drawing.Size(42, 19)
        Me.AmsLabel2.TabIndex = 17
        Me.AmsLabel2.Text = "天候："
        Me.AmsLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AmsLabel3
        '
        Me.AmsLabel3.BackColor = System.Drawing.SystemColors.Control
        Me.AmsLabel3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsLabel3.Location = New System.Drawing.Point(258, 413)
        Me.AmsLabel3.Name = "AmsLabel3"
        Me.AmsLabel3.Size = New System.Drawing.Size(42, 19)
        Me.AmsLabel3.TabIndex = 16
        Me.AmsLabel3.Text = "状態："
        Me.AmsLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AmsLabel4
        '
        Me.AmsLabel4.BackColor = System.Drawing.SystemColors.Control
        Me.AmsLabel4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsLabel4.Location = New System.Drawing.Point(258, 60)
        Me.AmsLabel4.Name = "AmsLabel4"
        Me.AmsLabel4.Size = New System.Drawing.Size(42, 19)
        Me.AmsLabel4.TabIndex = 16
        Me.AmsLabel4.Text = "状態："
        Me.AmsLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTani
        '
        Me.lblTani.BackColor = System.Drawing.SystemColors.Control
        Me.lblTani.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTani.Location = New System.Drawing.Point(18, 154)
        Me.lblTani.Name = "lblTani"
        Me.lblTani.Size = New System.Drawing.Size(80, 17)
        Me.lblTani.TabIndex = 17
        Me.lblTani.Text = "※単位：万"
        Me.lblTani.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmRCE0010
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(555, 541)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblKikan)
        Me.Controls.Add(Me.lblCourse)
        Me.Controls.Add(Me.lblBasho)
        Me.Controls.Add(Me.lblGrade)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.lblFukashokin4)
        Me.Controls.Add(Me.lblFukashokin5)
        Me.Controls.Add(Me.lblFukashokin2)
        Me.Controls.Add(Me.lblFukashokin3)
        Me.Controls.Add(Me.lblG1Chokyoshimei3)
        Me.Controls.Add(Me.lblG1Chokyoshimei2)
        Me.Controls.Add(Me.lblG1Chokyoshimei)
        Me.Controls.Add(Me.lblG1Kishumei3)
        Me.Controls.Add(Me.lblG1Kishumei2)
        Me.Controls.Add(Me.lblG1Kishumei)
        Me.Controls.Add(Me.lblG1Bamei3)
        Me.Controls.Add(Me.lblG1Bamei2)
        Me.Controls.Add(Me.lblG1Futan3)
        Me.Controls.Add(Me.lblG1Bamei)
        Me.Controls.Add(Me.lblG1Futan2)
        Me.Controls.Add(Me.lblG1RaceInfo)
        Me.Controls.Add(Me.lblG1Futan)
        Me.Controls.Add(Me.lblG1Day)
        Me.Controls.Add(Me.lblG1Time)
        Me.Controls.Add(Me.lblCourseChokyoshimei3)
        Me.Controls.Add(Me.lblCourseChokyoshimei2)
        Me.Controls.Add(Me.lblCourseChokyoshimei)
        Me.Controls.Add(Me.lblCourseKishumei3)
        Me.Controls.Add(Me.lblCourseKishumei2)
        Me.Controls.Add(Me.lblCourseKishumei)
        Me.Controls.Add(Me.lblCourseBamei3)
        Me.Controls.Add(Me.lblCourseBamei2)
        Me.Controls.Add(Me.lblCourseFutan3)
        Me.Controls.Add(Me.lblCourseBamei)
        Me.Controls.Add(Me.lblCourseFutan2)
        Me.Controls.Add(Me.lblG1RaceNm)
        Me.Controls.Add(Me.lblCourseRaceNm)
        Me.Controls.Add(Me.lblCourseRaceInfo)
        Me.Controls.Add(Me.lblCourseFutan)
        Me.Controls.Add(Me.lblCourseDay)
        Me.Controls.Add(Me.lblG1Grade)
        Me.Controls.Add(Me.lblCourseGrade)
        Me.Controls.Add(Me.lblCourseTime)
        Me.Controls.Add(Me.lblFukashokin1)
        Me.Controls.Add(Me.lblNyusenTosu)
        Me.Controls.Add(Me.lblShussoTosu)
        Me.Controls.Add(Me.lblTorokuTosu)
        Me.Controls.Add(Me.lblHonshokin7)
        Me.Controls.Add(Me.lblHonshokin4)
        Me.Controls.Add(Me.lblHonshokin5)
        Me.Controls.Add(Me.lblHonshokin6)
        Me.Controls.Add(Me.lblHonshokin2)
        Me.Controls.Add(Me.lblHonshokin3)
        Me.Controls.Add(Me.lblHonshokin1)
        Me.Controls.Add(Me.lblG1Track)
        Me.Controls.Add(Me.lblCourseTrack)
        Me.Controls.Add(Me.lblG1Baba)
        Me.Controls.Add(Me.lblKyori)
        Me.Controls.Add(Me.lblCourseBaba)
        Me.Controls.Add(Me.lblBaba)
        Me.Controls.Add(Me.AmsLabel3)
        Me.Controls.Add(Me.AmsLabel4)
        Me.Controls.Add(Me.AmsLabel5)
        Me.Controls.Add(Me.lblG1TimeInfo)
        Me.Controls.Add(Me.lblCourseTimeInfo)
        Me.Controls.Add(Me.lblRecordJoho)
        Me.Controls.Add(Me.lblCrs)
        Me.Controls.Add(Me.lblG1)
        Me.Controls.Add(Me.lblTani)
        Me.Controls.Add(Me.lblFukaJoho)
        Me.Controls.Add(Me.lblHonJoho)
        Me.Controls.Add(Me.lblG1Tenko)
        Me.Controls.Add(Me.AmsLabel2)
        Me.Controls.Add(Me.AmsLabel1)
        Me.Controls.Add(Me.AmsLabel6)
        Me.Controls.Add(Me.lblCourseTenko)
        Me.Controls.Add(Me.lblTenki)
        Me.Controls.Add(Me.lblNyusenlbl)
        Me.Controls.Add(Me.lblshussolbl)
        Me.Controls.Add(Me.lblFukaShokin)
        Me.Controls.Add(Me.lblHedGCyokyoshi)
        Me.Controls.Add(Me.lblHedCCyokyoshi)
        Me.Controls.Add(Me.lblHedGKisyu)
        Me.Controls.Add(Me.lblHedCKisyu)
        Me.Controls.Add(Me.lblHedGUma)
        Me.Controls.Add(Me.lblHedCUma)
        Me.Controls.Add(Me.lblHedGFutan)
        Me.Controls.Add(Me.lblHedCFutan)
        Me.Controls.Add(Me.lblTorokulbl)
        Me.Controls.Add(Me.lblHonshokin)
        Me.Controls.Add(Me.cmdClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRCE0010"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "レース情報"
        Me.ResumeLayout(False)

    End Sub
End Class
