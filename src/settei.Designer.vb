<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class settei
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
        Me.lblMoto = New System.Windows.Forms.Label()
        Me.txtMoto = New System.Windows.Forms.TextBox()
        Me.lblSaki = New System.Windows.Forms.Label()
        Me.txtSaki = New System.Windows.Forms.TextBox()
        Me.btn登録 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblMoto
        '
        Me.lblMoto.AutoSize = True
        Me.lblMoto.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMoto.Location = New System.Drawing.Point(24, 24)
        Me.lblMoto.Name = "lblMoto"
        Me.lblMoto.TabIndex = 0
        Me.lblMoto.Text = "バックアップ元フォルダ"
        '
        'txtMoto
        '
        Me.txtMoto.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMoto.Location = New System.Drawing.Point(24, 48)
        Me.txtMoto.Name = "txtMoto"
        Me.txtMoto.Size = New System.Drawing.Size(400, 23)
        Me.txtMoto.TabIndex = 1
        '
        'lblSaki
        '
        Me.lblSaki.AutoSize = True
        Me.lblSaki.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSaki.Location = New System.Drawing.Point(24, 88)
        Me.lblSaki.Name = "lblSaki"
        Me.lblSaki.TabIndex = 2
        Me.lblSaki.Text = "バックアップ先フォルダ"
        '
        'txtSaki
        '
        Me.txtSaki.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaki.Location = New System.Drawing.Point(24, 112)
        Me.txtSaki.Name = "txtSaki"
        Me.txtSaki.Size = New System.Drawing.Size(400, 23)
        Me.txtSaki.TabIndex = 3
        '
        'btn登録
        '
        Me.btn登録.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn登録.Location = New System.Drawing.Point(124, 156)
        Me.btn登録.Name = "btn登録"
        Me.btn登録.Size = New System.Drawing.Size(200, 60)
        Me.btn登録.TabIndex = 4
        Me.btn登録.Text = "登　　録"
        Me.btn登録.UseVisualStyleBackColor = True
        '
        'settei
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(448, 236)
        Me.Controls.Add(Me.btn登録)
        Me.Controls.Add(Me.txtSaki)
        Me.Controls.Add(Me.lblSaki)
        Me.Controls.Add(Me.txtMoto)
        Me.Controls.Add(Me.lblMoto)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "settei"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "フォルダ設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMoto As System.Windows.Forms.Label
    Friend WithEvents txtMoto As System.Windows.Forms.TextBox
    Friend WithEvents lblSaki As System.Windows.Forms.Label
    Friend WithEvents txtSaki As System.Windows.Forms.TextBox
    Friend WithEvents btn登録 As System.Windows.Forms.Button

End Class
