<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPicture2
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
        Me.PictureBoxMain2 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBoxMain2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBoxMain2
        '
        Me.PictureBoxMain2.Location = New System.Drawing.Point(-1, -2)
        Me.PictureBoxMain2.Name = "PictureBoxMain2"
        Me.PictureBoxMain2.Size = New System.Drawing.Size(746, 507)
        Me.PictureBoxMain2.TabIndex = 0
        Me.PictureBoxMain2.TabStop = False
        '
        'FormPicture2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(740, 496)
        Me.Controls.Add(Me.PictureBoxMain2)
        Me.Name = "FormPicture2"
        Me.Text = "Form5"
        CType(Me.PictureBoxMain2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBoxMain2 As System.Windows.Forms.PictureBox
End Class
