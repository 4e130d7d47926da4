Namespace ShopManager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFinanceGain
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFinanceGain))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPurchaseAmount = New System.Windows.Forms.TextBox()
        Me.txtPaidAmount = New System.Windows.Forms.TextBox()
        Me.txtSoldAmount = New System.Windows.Forms.TextBox()
        Me.txtReceiptedAmount = New System.Windows.Forms.TextBox()
        Me.txtGain = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(37, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "进货金额"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(283, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "支付金额"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(37, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "销售金额"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(283, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "收款金额"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(37, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "利  润"
        '
        'txtPurchaseAmount
        '
        Me.txtPurchaseAmount.BackColor = System.Drawing.Color.White
        Me.txtPurchaseAmount.Location = New System.Drawing.Point(115, 26)
        Me.txtPurchaseAmount.Name = "txtPurchaseAmount"
        Me.txtPurchaseAmount.ReadOnly = True
        Me.txtPurchaseAmount.Size = New System.Drawing.Size(100, 26)
        Me.txtPurchaseAmount.TabIndex = 5
        Me.txtPurchaseAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPaidAmount
        '
        Me.txtPaidAmount.BackColor = System.Drawing.Color.White
        Me.txtPaidAmount.Location = New System.Drawing.Point(361, 26)
        Me.txtPaidAmount.Name = "txtPaidAmount"
        Me.txtPaidAmount.ReadOnly = True
        Me.txtPaidAmount.Size = New System.Drawing.Size(100, 26)
        Me.txtPaidAmount.TabIndex = 6
        Me.txtPaidAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSoldAmount
        '
        Me.txtSoldAmount.BackColor = System.Drawing.Color.White
        Me.txtSoldAmount.Location = New System.Drawing.Point(115, 69)
        Me.txtSoldAmount.Name = "txtSoldAmount"
        Me.txtSoldAmount.ReadOnly = True
        Me.txtSoldAmount.Size = New System.Drawing.Size(100, 26)
        Me.txtSoldAmount.TabIndex = 7
        Me.txtSoldAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtReceiptedAmount
        '
        Me.txtReceiptedAmount.BackColor = System.Drawing.Color.White
        Me.txtReceiptedAmount.Location = New System.Drawing.Point(361, 69)
        Me.txtReceiptedAmount.Name = "txtReceiptedAmount"
        Me.txtReceiptedAmount.ReadOnly = True
        Me.txtReceiptedAmount.Size = New System.Drawing.Size(100, 26)
        Me.txtReceiptedAmount.TabIndex = 8
        Me.txtReceiptedAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGain
        '
        Me.txtGain.BackColor = System.Drawing.Color.White
        Me.txtGain.Location = New System.Drawing.Point(115, 113)
        Me.txtGain.Name = "txtGain"
        Me.txtGain.ReadOnly = True
        Me.txtGain.Size = New System.Drawing.Size(100, 26)
        Me.txtGain.TabIndex = 9
        Me.txtGain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(107, 190)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(150, 40)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "重新计算(&C)"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(325, 190)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 40)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "关闭(&X)"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(221, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 16)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "元"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(467, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 16)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "元"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(221, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 16)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "元"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(467, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 16)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "元"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(221, 116)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 16)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "元"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(37, 159)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(357, 14)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "利润=收款金额-支付金额（按实际收款与支付金额计算）"
        '
        'frmFinanceGain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(532, 256)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtGain)
        Me.Controls.Add(Me.txtReceiptedAmount)
        Me.Controls.Add(Me.txtSoldAmount)
        Me.Controls.Add(Me.txtPaidAmount)
        Me.Controls.Add(Me.txtPurchaseAmount)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmFinanceGain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "利润"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPurchaseAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtPaidAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtSoldAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtReceiptedAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtGain As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
End Namespace
