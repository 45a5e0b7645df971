<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Main
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.メニューToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.データ更新ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.詳細の開閉ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.稼働中前アプリの表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.前面表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.透明化ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CSVデータの出力先ホルダ名ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョン情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.データの更新ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.詳細の開閉ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.メニューToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(470, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'メニューToolStripMenuItem
        '
        Me.メニューToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.データ更新ToolStripMenuItem, Me.詳細の開閉ToolStripMenuItem, Me.稼働中前アプリの表示ToolStripMenuItem, Me.前面表示ToolStripMenuItem, Me.透明化ToolStripMenuItem, Me.CSVデータの出力先ホルダ名ToolStripMenuItem, Me.バージョン情報ToolStripMenuItem})
        Me.メニューToolStripMenuItem.Name = "メニューToolStripMenuItem"
        Me.メニューToolStripMenuItem.Text = "メニュー"
        '
        'データ更新ToolStripMenuItem
        '
        Me.データ更新ToolStripMenuItem.Name = "データ更新ToolStripMenuItem"
        Me.データ更新ToolStripMenuItem.Text = "データ更新"
        '
        '詳細の開閉ToolStripMenuItem
        '
        Me.詳細の開閉ToolStripMenuItem.Name = "詳細の開閉ToolStripMenuItem"
        Me.詳細の開閉ToolStripMenuItem.Text = "詳細の開閉"
        '
        '稼働中前アプリの表示ToolStripMenuItem
        '
        Me.稼働中前アプリの表示ToolStripMenuItem.Name = "稼働中前アプリの表示ToolStripMenuItem"
        Me.稼働中前アプリの表示ToolStripMenuItem.Text = "稼働中前アプリの表示"
        '
        '前面表示ToolStripMenuItem
        '
        Me.前面表示ToolStripMenuItem.Name = "前面表示ToolStripMenuItem"
        Me.前面表示ToolStripMenuItem.Text = "前面表示"
        '
        '透明化ToolStripMenuItem
        '
        Me.透明化ToolStripMenuItem.Name = "透明化ToolStripMenuItem"
        Me.透明化ToolStripMenuItem.Text = "透明化"
        '
        'CSVデータの出力先ホルダ名ToolStripMenuItem
        '
        Me.CSVデータの出力先ホルダ名ToolStripMenuItem.Name = "CSVデータの出力先ホルダ名ToolStripMenuItem"
        Me.CSVデータの出力先ホルダ名ToolStripMenuItem.Text = "CSVデータの出力先ホルダ名"
        '
        'バージョン情報ToolStripMenuItem
        '
        Me.バージョン情報ToolStripMenuItem.Name = "バージョン情報ToolStripMenuItem"
        Me.バージョン情報ToolStripMenuItem.Text = "バージョン情報"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.データの更新ToolStripMenuItem, Me.詳細の開閉ToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'データの更新ToolStripMenuItem
        '
        Me.データの更新ToolStripMenuItem.Name = "データの更新ToolStripMenuItem"
        Me.データの更新ToolStripMenuItem.Text = "データの更新"
        '
        '詳細の開閉ToolStripMenuItem1
        '
        Me.詳細の開閉ToolStripMenuItem1.Name = "詳細の開閉ToolStripMenuItem1"
        Me.詳細の開閉ToolStripMenuItem1.Text = "詳細の開閉"
        '
        'Timer1
        '
        Me.Timer1.Interval = 20000
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "全体稼働率"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(120, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "0%"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(190, 26)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.Text = "PC以外=稼働"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(300, 26)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.Text = "PC以外=ロス"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "最大連続作業(分)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(120, 44)
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Key速度(実力)"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(120, 60)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(1, 16)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Key速度(今)"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(120, 78)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(1, 16)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Key速度(平均)"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(120, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(1, 16)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 116)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "ﾏｳｽ操作(時間)"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(120, 114)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(1, 16)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 134)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "ﾏｳｽ操作(8h換算)"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(120, 132)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(1, 16)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 152)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Key/ｸﾘｯｸ(千回)"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(120, 150)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(1, 16)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 170)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Key/ｸﾘｯｸ(8h換算)"
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(120, 168)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(1, 16)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(400, 66)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 24)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "更新"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(400, 96)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(60, 24)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "詳細"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(400, 126)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(60, 24)
        Me.Button8.TabIndex = 5
        Me.Button8.Text = "履歴"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(8, 190)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(454, 110)
        Me.ListView1.TabIndex = 6
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(8, 306)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(150, 64)
        Me.ListBox1.TabIndex = 7
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(165, 306)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 22)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "ｱﾌﾟﾘ一覧"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(165, 330)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(88, 22)
        Me.Button6.TabIndex = 9
        Me.Button6.Text = "App1に設定"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(165, 354)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(88, 22)
        Me.Button7.TabIndex = 10
        Me.Button7.Text = "App2に設定"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(262, 310)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "監視App　　　　　 分　　 Key"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(262, 330)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(100, 19)
        Me.TextBox1.TabIndex = 11
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(366, 333)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(40, 16)
        Me.Label53.Text = "0"
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(410, 333)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(52, 16)
        Me.Label55.Text = "0"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(262, 354)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(100, 19)
        Me.TextBox2.TabIndex = 12
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(366, 357)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(40, 16)
        Me.Label56.Text = "0"
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(410, 357)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(52, 16)
        Me.Label57.Text = "0"
        '
        'Frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 186)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label57)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Frm_Main"
        Me.Text = "jobAnalyzer"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents メニューToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents データ更新ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 詳細の開閉ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 稼働中前アプリの表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CSVデータの出力先ホルダ名ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョン情報ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents データの更新ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 詳細の開閉ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
