<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogVer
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogVer))
        Me.VerOK = New System.Windows.Forms.Button
        Me.txtVer = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'VerOK
        '
        Me.VerOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.VerOK.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.VerOK.Location = New System.Drawing.Point(143, 174)
        Me.VerOK.Name = "VerOK"
        Me.VerOK.Size = New System.Drawing.Size(60, 25)
        Me.VerOK.TabIndex = 0
        Me.VerOK.Text = "OK"
        '
        'txtVer
        '
        Me.txtVer.BackColor = System.Drawing.Color.White
        Me.txtVer.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVer.Location = New System.Drawing.Point(0, 0)
        Me.txtVer.MaximumSize = New System.Drawing.Size(405, 160)
        Me.txtVer.MinimumSize = New System.Drawing.Size(312, 160)
        Me.txtVer.Multiline = True
        Me.txtVer.Name = "txtVer"
        Me.txtVer.ReadOnly = True
        Me.txtVer.Size = New System.Drawing.Size(344, 160)
        Me.txtVer.TabIndex = 1
        '
        'DialogVer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(344, 213)
        Me.Controls.Add(Me.txtVer)
        Me.Controls.Add(Me.VerOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogVer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "バージョン情報"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents VerOK As System.Windows.Forms.Button
    Friend WithEvents txtVer As System.Windows.Forms.TextBox

End Class
