<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3by2
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Me.TextBoxPath = New System.Windows.Forms.TextBox()
        Me.ButtonShow = New System.Windows.Forms.Button()
        Me.ListBoxFile = New System.Windows.Forms.ListBox()
        Me.DateTimePickerStart = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerEnd = New System.Windows.Forms.DateTimePicker()
        Me.ButtonDuration = New System.Windows.Forms.Button()
        Me.Button5by2 = New System.Windows.Forms.Button()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.PictureBoxMain1 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxMain2 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxMain3 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxMain4 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxMain5 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxMain6 = New System.Windows.Forms.PictureBox()
        Me.TextBoxMain1 = New System.Windows.Forms.TextBox()
        Me.TextBoxMain2 = New System.Windows.Forms.TextBox()
        Me.TextBoxMain3 = New System.Windows.Forms.TextBox()
        Me.TextBoxMain4 = New System.Windows.Forms.TextBox()
        Me.TextBoxMain5 = New System.Windows.Forms.TextBox()
        Me.TextBoxMain6 = New System.Windows.Forms.TextBox()
        Me.TextBoxCount = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialogImage = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.PictureBoxMain1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxMain2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxMain3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxMain4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxMain5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxMain6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBoxPath
        '
        Me.TextBoxPath.Location = New System.Drawing.Point(28, 23)
        Me.TextBoxPath.Name = "TextBoxPath"
        Me.TextBoxPath.ReadOnly = True
        Me.TextBoxPath.Size = New System.Drawing.Size(306, 19)
        Me.TextBoxPath.TabIndex = 0
        '
        'ButtonShow
        '
        Me.ButtonShow.Location = New System.Drawing.Point(350, 23)
        Me.ButtonShow.Name = "ButtonShow"
        Me.ButtonShow.Size = New System.Drawing.Size(75, 23)
        Me.ButtonShow.TabIndex = 1
        Me.ButtonShow.Text = "フォルダ指定"
        Me.ButtonShow.UseVisualStyleBackColor = True
        '
        'ListBoxFile
        '
        Me.ListBoxFile.FormattingEnabled = True
        Me.ListBoxFile.ItemHeight = 12
        Me.ListBoxFile.Location = New System.Drawing.Point(28, 63)
        Me.ListBoxFile.Name = "ListBoxFile"
        Me.ListBoxFile.Size = New System.Drawing.Size(566, 64)
        Me.ListBoxFile.TabIndex = 2
        '
        'DateTimePickerStart
        '
        Me.DateTimePickerStart.Location = New System.Drawing.Point(470, 23)
        Me.DateTimePickerStart.Name = "DateTimePickerStart"
        Me.DateTimePickerStart.Size = New System.Drawing.Size(200, 19)
        Me.DateTimePickerStart.TabIndex = 3
        '
        'DateTimePickerEnd
        '
        Me.DateTimePickerEnd.Location = New System.Drawing.Point(704, 26)
        Me.DateTimePickerEnd.Name = "DateTimePickerEnd"
        Me.DateTimePickerEnd.Size = New System.Drawing.Size(200, 19)
        Me.DateTimePickerEnd.TabIndex = 4
        '
        'ButtonDuration
        '
        Me.ButtonDuration.Location = New System.Drawing.Point(910, 23)
        Me.ButtonDuration.Name = "ButtonDuration"
        Me.ButtonDuration.Size = New System.Drawing.Size(75, 23)
        Me.ButtonDuration.TabIndex = 5
        Me.ButtonDuration.Text = "期間指定"
        Me.ButtonDuration.UseVisualStyleBackColor = True
        '
        'Button5by2
        '
        Me.Button5by2.Location = New System.Drawing.Point(783, 103)
        Me.Button5by2.Name = "Button5by2"
        Me.Button5by2.Size = New System.Drawing.Size(75, 23)
        Me.Button5by2.TabIndex = 6
        Me.Button5by2.Text = "5 x 2"
        Me.Button5by2.UseVisualStyleBackColor = True
        '
        'ExitButton
        '
        Me.ExitButton.Location = New System.Drawing.Point(899, 102)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(75, 23)
        Me.ExitButton.TabIndex = 7
        Me.ExitButton.Text = "終了"
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        'PictureBoxMain1
        '
        Me.PictureBoxMain1.Location = New System.Drawing.Point(28, 166)
        Me.PictureBoxMain1.Name = "PictureBoxMain1"
        Me.PictureBoxMain1.Size = New System.Drawing.Size(300, 220)
        Me.PictureBoxMain1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxMain1.TabIndex = 8
        Me.PictureBoxMain1.TabStop = False
        '
        'PictureBoxMain2
        '
        Me.PictureBoxMain2.Location = New System.Drawing.Point(350, 166)
        Me.PictureBoxMain2.Name = "PictureBoxMain2"
        Me.PictureBoxMain2.Size = New System.Drawing.Size(300, 220)
        Me.PictureBoxMain2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxMain2.TabIndex = 9
        Me.PictureBoxMain2.TabStop = False
        '
        'PictureBoxMain3
        '
        Me.PictureBoxMain3.Location = New System.Drawing.Point(672, 166)
        Me.PictureBoxMain3.Name = "PictureBoxMain3"
        Me.PictureBoxMain3.Size = New System.Drawing.Size(300, 220)
        Me.PictureBoxMain3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxMain3.TabIndex = 10
        Me.PictureBoxMain3.TabStop = False
        '
        'PictureBoxMain4
        '
        Me.PictureBoxMain4.Location = New System.Drawing.Point(28, 430)
        Me.PictureBoxMain4.Name = "PictureBoxMain4"
        Me.PictureBoxMain4.Size = New System.Drawing.Size(300, 220)
        Me.PictureBoxMain4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxMain4.TabIndex = 11
        Me.PictureBoxMain4.TabStop = False
        '
        'PictureBoxMain5
        '
        Me.PictureBoxMain5.Location = New System.Drawing.Point(350, 430)
        Me.PictureBoxMain5.Name = "PictureBoxMain5"
        Me.PictureBoxMain5.Size = New System.Drawing.Size(300, 220)
        Me.PictureBoxMain5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxMain5.TabIndex = 12
        Me.PictureBoxMain5.TabStop = False
        '
        'PictureBoxMain6
        '
        Me.PictureBoxMain6.Location = New System.Drawing.Point(672, 430)
        Me.PictureBoxMain6.Name = "PictureBoxMain6"
        Me.PictureBoxMain6.Size = New System.Drawing.Size(300, 220)
        Me.PictureBoxMain6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxMain6.TabIndex = 13
        Me.PictureBoxMain6.TabStop = False
        '
        'TextBoxMain1
        '
        Me.TextBoxMain1.Location = New System.Drawing.Point(28, 389)
        Me.TextBoxMain1.Name = "TextBoxMain1"
        Me.TextBoxMain1.ReadOnly = True
        Me.TextBoxMain1.Size = New System.Drawing.Size(300, 19)
        Me.TextBoxMain1.TabIndex = 14
        Me.TextBoxMain1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxMain2
        '
        Me.TextBoxMain2.Location = New System.Drawing.Point(350, 389)
        Me.TextBoxMain2.Name = "TextBoxMain2"
        Me.TextBoxMain2.ReadOnly = True
        Me.TextBoxMain2.Size = New System.Drawing.Size(300, 19)
        Me.TextBoxMain2.TabIndex = 15
        Me.TextBoxMain2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxMain3
        '
        Me.TextBoxMain3.Location = New System.Drawing.Point(672, 389)
        Me.TextBoxMain3.Name = "TextBoxMain3"
        Me.TextBoxMain3.ReadOnly = True
        Me.TextBoxMain3.Size = New System.Drawing.Size(300, 19)
        Me.TextBoxMain3.TabIndex = 16
        Me.TextBoxMain3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxMain4
        '
        Me.TextBoxMain4.Location = New System.Drawing.Point(28, 653)
        Me.TextBoxMain4.Name = "TextBoxMain4"
        Me.TextBoxMain4.ReadOnly = True
        Me.TextBoxMain4.Size = New System.Drawing.Size(300, 19)
        Me.TextBoxMain4.TabIndex = 17
        Me.TextBoxMain4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxMain5
        '
        Me.TextBoxMain5.Location = New System.Drawing.Point(350, 653)
        Me.TextBoxMain5.Name = "TextBoxMain5"
        Me.TextBoxMain5.ReadOnly = True
        Me.TextBoxMain5.Size = New System.Drawing.Size(300, 19)
        Me.TextBoxMain5.TabIndex = 18
        Me.TextBoxMain5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxMain6
        '
        Me.TextBoxMain6.Location = New System.Drawing.Point(672, 653)
        Me.TextBoxMain6.Name = "TextBoxMain6"
        Me.TextBoxMain6.ReadOnly = True
        Me.TextBoxMain6.Size = New System.Drawing.Size(300, 19)
        Me.TextBoxMain6.TabIndex = 19
        Me.TextBoxMain6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxCount
        '
        Me.TextBoxCount.Location = New System.Drawing.Point(638, 104)
        Me.TextBoxCount.Name = "TextBoxCount"
        Me.TextBoxCount.ReadOnly = True
        Me.TextBoxCount.Size = New System.Drawing.Size(100, 19)
        Me.TextBoxCount.TabIndex = 20
        '
        'Form3by2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.TextBoxCount)
        Me.Controls.Add(Me.TextBoxMain6)
        Me.Controls.Add(Me.TextBoxMain5)
        Me.Controls.Add(Me.TextBoxMain4)
        Me.Controls.Add(Me.TextBoxMain3)
        Me.Controls.Add(Me.TextBoxMain2)
        Me.Controls.Add(Me.TextBoxMain1)
        Me.Controls.Add(Me.PictureBoxMain6)
        Me.Controls.Add(Me.PictureBoxMain5)
        Me.Controls.Add(Me.PictureBoxMain4)
        Me.Controls.Add(Me.PictureBoxMain3)
        Me.Controls.Add(Me.PictureBoxMain2)
        Me.Controls.Add(Me.PictureBoxMain1)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.Button5by2)
        Me.Controls.Add(Me.ButtonDuration)
        Me.Controls.Add(Me.DateTimePickerEnd)
        Me.Controls.Add(Me.DateTimePickerStart)
        Me.Controls.Add(Me.ListBoxFile)
        Me.Controls.Add(Me.ButtonShow)
        Me.Controls.Add(Me.TextBoxPath)
        Me.Name = "Form3by2"
        Me.Text = "病理画像ビューアー"
        CType(Me.PictureBoxMain1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxMain2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxMain3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxMain4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxMain5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxMain6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBoxPath As System.Windows.Forms.TextBox
    Friend WithEvents ButtonShow As System.Windows.Forms.Button
    Friend WithEvents ListBoxFile As System.Windows.Forms.ListBox
    Friend WithEvents DateTimePickerStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonDuration As System.Windows.Forms.Button
    Friend WithEvents Button5by2 As System.Windows.Forms.Button
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents PictureBoxMain1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxMain2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxMain3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxMain4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxMain5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxMain6 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBoxMain1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMain2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMain3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMain4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMain5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMain6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCount As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialogImage As System.Windows.Forms.FolderBrowserDialog
End Class
