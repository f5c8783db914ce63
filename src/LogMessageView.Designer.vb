<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LogMessageView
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
        Me.ListBox_log = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'ListBox_log
        '
        Me.ListBox_log.FormattingEnabled = True
        Me.ListBox_log.ItemHeight = 12
        Me.ListBox_log.Location = New System.Drawing.Point(23, 19)
        Me.ListBox_log.Name = "ListBox_log"
        Me.ListBox_log.Size = New System.Drawing.Size(115, 88)
        Me.ListBox_log.TabIndex = 0
        '
        'LogMessageView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ListBox_log)
        Me.Name = "LogMessageView"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListBox_log As System.Windows.Forms.ListBox

End Class
