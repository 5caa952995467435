<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.PanelFengMian = New System.Windows.Forms.Panel
        Me.LFengMianZhu = New System.Windows.Forms.Label
        Me.LFengMianFu = New System.Windows.Forms.Label
        Me.PFengMianLogo = New System.Windows.Forms.PictureBox
        Me.PAnNiu = New System.Windows.Forms.PictureBox
        Me.PanelGunDong = New System.Windows.Forms.Panel
        Me.LGunDong = New System.Windows.Forms.Label
        Me.LZhuangTai = New System.Windows.Forms.Label
        Me.LZhuBiaoTi = New System.Windows.Forms.Label
        Me.LFuBiaoTi = New System.Windows.Forms.Label
        Me.LJiang = New System.Windows.Forms.Label
        Me.LJiangPin = New System.Windows.Forms.Label
        Me.PJiang = New System.Windows.Forms.PictureBox
        Me.PLogo = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.PanelFengMian.SuspendLayout()
        CType(Me.PFengMianLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PAnNiu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGunDong.SuspendLayout()
        CType(Me.PJiang, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelFengMian
        '
        Me.PanelFengMian.BackColor = System.Drawing.Color.White
        Me.PanelFengMian.Controls.Add(Me.LFengMianZhu)
        Me.PanelFengMian.Controls.Add(Me.LFengMianFu)
        Me.PanelFengMian.Controls.Add(Me.PFengMianLogo)
        Me.PanelFengMian.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelFengMian.Location = New System.Drawing.Point(0, 0)
        Me.PanelFengMian.Name = "PanelFengMian"
        Me.PanelFengMian.Size = New System.Drawing.Size(1024, 768)
        Me.PanelFengMian.TabIndex = 0
        Me.PanelFengMian.Visible = False
        '
        'LFengMianZhu
        '
        Me.LFengMianZhu.AutoSize = True
        Me.LFengMianZhu.Location = New System.Drawing.Point(0, 0)
        Me.LFengMianZhu.Name = "LFengMianZhu"
        Me.LFengMianZhu.Size = New System.Drawing.Size(0, 12)
        Me.LFengMianZhu.TabIndex = 0
        '
        'LFengMianFu
        '
        Me.LFengMianFu.AutoSize = True
        Me.LFengMianFu.Location = New System.Drawing.Point(0, 100)
        Me.LFengMianFu.Name = "LFengMianFu"
        Me.LFengMianFu.Size = New System.Drawing.Size(0, 12)
        Me.LFengMianFu.TabIndex = 1
        '
        'PFengMianLogo
        '
        Me.PFengMianLogo.BackColor = System.Drawing.Color.Transparent
        Me.PFengMianLogo.Location = New System.Drawing.Point(0, 0)
        Me.PFengMianLogo.Name = "PFengMianLogo"
        Me.PFengMianLogo.Size = New System.Drawing.Size(100, 50)
        Me.PFengMianLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PFengMianLogo.TabIndex = 2
        Me.PFengMianLogo.TabStop = False
        '
        'PAnNiu
        '
        Me.PAnNiu.BackColor = System.Drawing.Color.Transparent
        Me.PAnNiu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PAnNiu.Location = New System.Drawing.Point(0, 600)
        Me.PAnNiu.Name = "PAnNiu"
        Me.PAnNiu.Size = New System.Drawing.Size(150, 60)
        Me.PAnNiu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PAnNiu.TabIndex = 1
        Me.PAnNiu.TabStop = False
        '
        'PanelGunDong
        '
        Me.PanelGunDong.BackColor = System.Drawing.Color.Transparent
        Me.PanelGunDong.Controls.Add(Me.LGunDong)
        Me.PanelGunDong.Location = New System.Drawing.Point(0, 700)
        Me.PanelGunDong.Name = "PanelGunDong"
        Me.PanelGunDong.Size = New System.Drawing.Size(600, 40)
        Me.PanelGunDong.TabIndex = 2
        '
        'LGunDong
        '
        Me.LGunDong.AutoSize = True
        Me.LGunDong.BackColor = System.Drawing.Color.Transparent
        Me.LGunDong.Location = New System.Drawing.Point(0, 0)
        Me.LGunDong.Name = "LGunDong"
        Me.LGunDong.Size = New System.Drawing.Size(0, 12)
        Me.LGunDong.TabIndex = 0
        '
        'LZhuangTai
        '
        Me.LZhuangTai.AutoSize = True
        Me.LZhuangTai.Location = New System.Drawing.Point(0, 740)
        Me.LZhuangTai.Name = "LZhuangTai"
        Me.LZhuangTai.Size = New System.Drawing.Size(0, 12)
        Me.LZhuangTai.TabIndex = 3
        '
        'LZhuBiaoTi
        '
        Me.LZhuBiaoTi.AutoSize = True
        Me.LZhuBiaoTi.Location = New System.Drawing.Point(0, 0)
        Me.LZhuBiaoTi.Name = "LZhuBiaoTi"
        Me.LZhuBiaoTi.Size = New System.Drawing.Size(0, 12)
        Me.LZhuBiaoTi.TabIndex = 4
        '
        'LFuBiaoTi
        '
        Me.LFuBiaoTi.AutoSize = True
        Me.LFuBiaoTi.Location = New System.Drawing.Point(0, 30)
        Me.LFuBiaoTi.Name = "LFuBiaoTi"
        Me.LFuBiaoTi.Size = New System.Drawing.Size(0, 12)
        Me.LFuBiaoTi.TabIndex = 5
        '
        'LJiang
        '
        Me.LJiang.AutoSize = True
        Me.LJiang.Location = New System.Drawing.Point(0, 60)
        Me.LJiang.Name = "LJiang"
        Me.LJiang.Size = New System.Drawing.Size(0, 12)
        Me.LJiang.TabIndex = 6
        '
        'LJiangPin
        '
        Me.LJiangPin.AutoSize = True
        Me.LJiangPin.Location = New System.Drawing.Point(0, 90)
        Me.LJiangPin.Name = "LJiangPin"
        Me.LJiangPin.Size = New System.Drawing.Size(0, 12)
        Me.LJiangPin.TabIndex = 7
        '
        'PJiang
        '
        Me.PJiang.BackColor = System.Drawing.Color.Transparent
        Me.PJiang.Location = New System.Drawing.Point(0, 120)
        Me.PJiang.Name = "PJiang"
        Me.PJiang.Size = New System.Drawing.Size(100, 100)
        Me.PJiang.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PJiang.TabIndex = 8
        Me.PJiang.TabStop = False
        '
        'PLogo
        '
        Me.PLogo.BackColor = System.Drawing.Color.Transparent
        Me.PLogo.Location = New System.Drawing.Point(0, 0)
        Me.PLogo.Name = "PLogo"
        Me.PLogo.Size = New System.Drawing.Size(100, 50)
        Me.PLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PLogo.TabIndex = 9
        Me.PLogo.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 180
        '
        'Timer2
        '
        Me.Timer2.Interval = 20
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.PanelFengMian)
        Me.Controls.Add(Me.PAnNiu)
        Me.Controls.Add(Me.PanelGunDong)
        Me.Controls.Add(Me.LZhuangTai)
        Me.Controls.Add(Me.LZhuBiaoTi)
        Me.Controls.Add(Me.LFuBiaoTi)
        Me.Controls.Add(Me.LJiang)
        Me.Controls.Add(Me.LJiangPin)
        Me.Controls.Add(Me.PJiang)
        Me.Controls.Add(Me.PLogo)
        Me.KeyPreview = True
        Me.Name = "Form3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "幸运抽奖"
        Me.PanelFengMian.ResumeLayout(False)
        Me.PanelFengMian.PerformLayout()
        CType(Me.PFengMianLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PAnNiu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGunDong.ResumeLayout(False)
        Me.PanelGunDong.PerformLayout()
        CType(Me.PJiang, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelFengMian As System.Windows.Forms.Panel
    Friend WithEvents LFengMianZhu As System.Windows.Forms.Label
    Friend WithEvents LFengMianFu As System.Windows.Forms.Label
    Friend WithEvents PFengMianLogo As System.Windows.Forms.PictureBox
    Friend WithEvents PAnNiu As System.Windows.Forms.PictureBox
    Friend WithEvents PanelGunDong As System.Windows.Forms.Panel
    Friend WithEvents LGunDong As System.Windows.Forms.Label
    Friend WithEvents LZhuangTai As System.Windows.Forms.Label
    Friend WithEvents LZhuBiaoTi As System.Windows.Forms.Label
    Friend WithEvents LFuBiaoTi As System.Windows.Forms.Label
    Friend WithEvents LJiang As System.Windows.Forms.Label
    Friend WithEvents LJiangPin As System.Windows.Forms.Label
    Friend WithEvents PJiang As System.Windows.Forms.PictureBox
    Friend WithEvents PLogo As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer

End Class
