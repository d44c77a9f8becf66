<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogSetu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogSetu))
        Me.SetuOK = New System.Windows.Forms.Button
        Me.txtSetu = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'SetuOK
        '
        Me.SetuOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SetuOK.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SetuOK.Location = New System.Drawing.Point(320, 254)
        Me.SetuOK.Name = "SetuOK"
        Me.SetuOK.Size = New System.Drawing.Size(60, 25)
        Me.SetuOK.TabIndex = 0
        Me.SetuOK.Text = "OK"
        '
        'txtSetu
        '
        Me.txtSetu.BackColor = System.Drawing.Color.White
        Me.txtSetu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSetu.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSetu.Location = New System.Drawing.Point(0, 0)
        Me.txtSetu.MaximumSize = New System.Drawing.Size(708, 240)
        Me.txtSetu.MinimumSize = New System.Drawing.Size(708, 240)
        Me.txtSetu.Multiline = True
        Me.txtSetu.Name = "txtSetu"
        Me.txtSetu.ReadOnly = True
        Me.txtSetu.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSetu.Size = New System.Drawing.Size(708, 240)
        Me.txtSetu.TabIndex = 1
        '
        'DialogSetu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 291)
        Me.Controls.Add(Me.txtSetu)
        Me.Controls.Add(Me.SetuOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogSetu"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ゲームの説明"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SetuOK As System.Windows.Forms.Button
    Friend WithEvents txtSetu As System.Windows.Forms.TextBox

End Class
