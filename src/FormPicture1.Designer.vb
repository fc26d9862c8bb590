<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPicture1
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
        Me.PictureBoxMain1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBoxMain1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBoxMain1
        '
        Me.PictureBoxMain1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxMain1.Name = "PictureBoxMain1"
        Me.PictureBoxMain1.Size = New System.Drawing.Size(744, 500)
        Me.PictureBoxMain1.TabIndex = 0
        Me.PictureBoxMain1.TabStop = False
        '
        'FormPicture1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(740, 496)
        Me.Controls.Add(Me.PictureBoxMain1)
        Me.Name = "FormPicture1"
        Me.Text = "画像1"
        CType(Me.PictureBoxMain1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBoxMain1 As System.Windows.Forms.PictureBox
End Class
