<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MultiSliderControl
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.TrackBar = New System.Windows.Forms.Label()
        Me.thumb1 = New System.Windows.Forms.Button()
        Me.thumb2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TrackBar
        '
        Me.TrackBar.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TrackBar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TrackBar.Location = New System.Drawing.Point(2, 8)
        Me.TrackBar.Name = "TrackBar"
        Me.TrackBar.Size = New System.Drawing.Size(700, 4)
        Me.TrackBar.TabIndex = 0
        '
        'thumb1
        '
        Me.thumb1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.thumb1.Location = New System.Drawing.Point(8, 0)
        Me.thumb1.Name = "thumb1"
        Me.thumb1.Size = New System.Drawing.Size(12, 20)
        Me.thumb1.TabIndex = 3
        Me.thumb1.TabStop = False
        Me.thumb1.UseVisualStyleBackColor = False
        '
        'thumb2
        '
        Me.thumb2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.thumb2.Location = New System.Drawing.Point(463, 0)
        Me.thumb2.Name = "thumb2"
        Me.thumb2.Size = New System.Drawing.Size(12, 20)
        Me.thumb2.TabIndex = 4
        Me.thumb2.TabStop = False
        Me.thumb2.UseVisualStyleBackColor = False
        '
        'MultiSliderControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.thumb2)
        Me.Controls.Add(Me.thumb1)
        Me.Controls.Add(Me.TrackBar)
        Me.Name = "MultiSliderControl"
        Me.Size = New System.Drawing.Size(705, 19)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TrackBar As System.Windows.Forms.Label
    Friend WithEvents thumb1 As System.Windows.Forms.Button
    Friend WithEvents thumb2 As System.Windows.Forms.Button

End Class
