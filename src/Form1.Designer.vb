<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides Dispose to clean up the component list.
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

    'Required by the Windows Form Designer.
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenParameterFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveParameterFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelSlider = New System.Windows.Forms.Panel()
        Me.MultiSliderControl1 = New BelteTix.MultiSliderControl()
        Me.CheckBoxExponentOfTwo = New System.Windows.Forms.CheckBox()
        Me.LogMessageView1 = New BelteTix.LogMessageView()
        Me.GraphControl1 = New BelteTix.GraphControl(640)
        Me.MenuStrip1.SuspendLayout()
        Me.PanelSlider.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.FilterToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(684, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenParameterFileToolStripMenuItem, Me.SaveParameterFileToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'OpenParameterFileToolStripMenuItem
        '
        Me.OpenParameterFileToolStripMenuItem.Name = "OpenParameterFileToolStripMenuItem"
        Me.OpenParameterFileToolStripMenuItem.Text = "&Open parameter file..."
        '
        'SaveParameterFileToolStripMenuItem
        '
        Me.SaveParameterFileToolStripMenuItem.Name = "SaveParameterFileToolStripMenuItem"
        Me.SaveParameterFileToolStripMenuItem.Text = "&Save parameter file..."
        '
        'FilterToolStripMenuItem
        '
        Me.FilterToolStripMenuItem.Name = "FilterToolStripMenuItem"
        Me.FilterToolStripMenuItem.Text = "F&ilter"
        '
        'PanelSlider
        '
        Me.PanelSlider.Controls.Add(Me.CheckBoxExponentOfTwo)
        Me.PanelSlider.Controls.Add(Me.MultiSliderControl1)
        Me.PanelSlider.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSlider.Location = New System.Drawing.Point(0, 24)
        Me.PanelSlider.Name = "PanelSlider"
        Me.PanelSlider.Size = New System.Drawing.Size(684, 56)
        Me.PanelSlider.TabIndex = 1
        '
        'MultiSliderControl1
        '
        Me.MultiSliderControl1.Name = "MultiSliderControl1"
        Me.MultiSliderControl1.TabIndex = 0
        '
        'CheckBoxExponentOfTwo
        '
        Me.CheckBoxExponentOfTwo.AutoSize = True
        Me.CheckBoxExponentOfTwo.Location = New System.Drawing.Point(8, 30)
        Me.CheckBoxExponentOfTwo.Name = "CheckBoxExponentOfTwo"
        Me.CheckBoxExponentOfTwo.TabIndex = 1
        Me.CheckBoxExponentOfTwo.Text = "Move in powers of two"
        Me.CheckBoxExponentOfTwo.UseVisualStyleBackColor = True
        '
        'LogMessageView1
        '
        Me.LogMessageView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogMessageView1.Location = New System.Drawing.Point(0, 80)
        Me.LogMessageView1.Name = "LogMessageView1"
        Me.LogMessageView1.Size = New System.Drawing.Size(684, 281)
        Me.LogMessageView1.TabIndex = 2
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 361)
        Me.Controls.Add(Me.LogMessageView1)
        Me.Controls.Add(Me.PanelSlider)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "BelteTix"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.PanelSlider.ResumeLayout(False)
        Me.PanelSlider.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenParameterFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveParameterFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FilterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelSlider As System.Windows.Forms.Panel
    Friend WithEvents MultiSliderControl1 As BelteTix.MultiSliderControl
    Friend WithEvents CheckBoxExponentOfTwo As System.Windows.Forms.CheckBox
    Friend WithEvents LogMessageView1 As BelteTix.LogMessageView
    Friend WithEvents GraphControl1 As BelteTix.GraphControl

End Class
