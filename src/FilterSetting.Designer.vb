<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FilterSetting
    Inherits System.Windows.Forms.Form

    'Form は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FilterSetting))
        Me.ButtonFilterSettingOK = New System.Windows.Forms.Button()
        Me.ButtonFilterSettingCancel = New System.Windows.Forms.Button()
        Me.GroupBoxSmoothingFilterSetting = New System.Windows.Forms.GroupBox()
        Me.LabelSmoothingFilterTitle = New System.Windows.Forms.Label()
        Me.TextBoxMovingAverageOrder = New System.Windows.Forms.TextBox()
        Me.LabelMovingAverageOrderUnit = New System.Windows.Forms.Label()
        Me.LabelMovingAverageOrder = New System.Windows.Forms.Label()
        Me.GroupBoxNotchFilterSetting = New System.Windows.Forms.GroupBox()
        Me.LabelTorqueNotchFilterFrequencyUnit = New System.Windows.Forms.Label()
        Me.LabelNotchFilterTitle = New System.Windows.Forms.Label()
        Me.TextBoxNotchFilterDepth = New System.Windows.Forms.TextBox()
        Me.LabelNotchFilterDepthUnit = New System.Windows.Forms.Label()
        Me.LabelNotchFilterDepth = New System.Windows.Forms.Label()
        Me.TextBoxNotchFilterWidth = New System.Windows.Forms.TextBox()
        Me.LabelNotchFilterWidthUnit = New System.Windows.Forms.Label()
        Me.LabelNotchFilterWidth = New System.Windows.Forms.Label()
        Me.TextBoxNotchFilterFrequency = New System.Windows.Forms.TextBox()
        Me.LabelNotchFilterFrequencyUnit = New System.Windows.Forms.Label()
        Me.LabelNotchFilterFrequency = New System.Windows.Forms.Label()
        Me.LabelTimeConstant = New System.Windows.Forms.Label()
        Me.LabelTimeConstantUnit = New System.Windows.Forms.Label()
        Me.TextBoxTimeConstant = New System.Windows.Forms.TextBox()
        Me.LabelLowPassFilterTitle = New System.Windows.Forms.Label()
        Me.CheckBoxAutoSetting = New System.Windows.Forms.CheckBox()
        Me.GroupBoxLowPassFilterSetting = New System.Windows.Forms.GroupBox()
        Me.LabelGammaNotchFilterFrequency = New System.Windows.Forms.Label()
        Me.LabelGammaNotchFilterFrequencyUnit = New System.Windows.Forms.Label()
        Me.TextBoxGammaNotchFilterFrequency = New System.Windows.Forms.TextBox()
        Me.LabelGammaNotchFilterGain = New System.Windows.Forms.Label()
        Me.LabelGammaNotchFilterGainUnit = New System.Windows.Forms.Label()
        Me.TextBoxGammaNotchFilterGain = New System.Windows.Forms.TextBox()
        Me.LabelGammaNotchFilterDepth = New System.Windows.Forms.Label()
        Me.LabelGammaNotchFilterDepthUnit = New System.Windows.Forms.Label()
        Me.TextBoxGammaNotchFilterDepth = New System.Windows.Forms.TextBox()
        Me.LabelGammaNotchFilterTitle = New System.Windows.Forms.Label()
        Me.GroupBoxHighFrequencyGainSetting = New System.Windows.Forms.GroupBox()
        Me.LabelTorqueNotchFilterWidthRange = New System.Windows.Forms.Label()
        Me.LabelTorqueNotchFilterDepthRange = New System.Windows.Forms.Label()
        Me.LabelPostionCommandNotchFilterFrequencyRange = New System.Windows.Forms.Label()
        Me.LabelTorqueNotchFilterFrequencyRange = New System.Windows.Forms.Label()
        Me.LabelTorqueNotchFilterFrequencyPastRange = New System.Windows.Forms.Label()
        Me.LabelMovingAverageOrder1Range = New System.Windows.Forms.Label()
        Me.LabelMovingAverageOrder2Range = New System.Windows.Forms.Label()
        Me.LabelGammaNotchFilterFrequencyRange = New System.Windows.Forms.Label()
        Me.LabelGammaNotchFilterGainRange = New System.Windows.Forms.Label()
        Me.LabelGammaNotchFilterDepthRange = New System.Windows.Forms.Label()
        Me.LabelTimeConstantRange = New System.Windows.Forms.Label()
        Me.LabelPostionCommandNotchFilterWidthRange = New System.Windows.Forms.Label()
        Me.LabelPostionCommandNotchFilterDepthRange = New System.Windows.Forms.Label()
        Me.GroupBoxSmoothingFilterSetting.SuspendLayout()
        Me.GroupBoxNotchFilterSetting.SuspendLayout()
        Me.GroupBoxLowPassFilterSetting.SuspendLayout()
        Me.GroupBoxHighFrequencyGainSetting.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonFilterSettingOK
        '
        resources.ApplyResources(Me.ButtonFilterSettingOK, "ButtonFilterSettingOK")
        Me.ButtonFilterSettingOK.Name = "ButtonFilterSettingOK"
        Me.ButtonFilterSettingOK.UseVisualStyleBackColor = True
        '
        'ButtonFilterSettingCancel
        '
        resources.ApplyResources(Me.ButtonFilterSettingCancel, "ButtonFilterSettingCancel")
        Me.ButtonFilterSettingCancel.Name = "ButtonFilterSettingCancel"
        Me.ButtonFilterSettingCancel.UseVisualStyleBackColor = True
        '
        'GroupBoxSmoothingFilterSetting
        '
        Me.GroupBoxSmoothingFilterSetting.Controls.Add(Me.LabelMovingAverageOrder2Range)
        Me.GroupBoxSmoothingFilterSetting.Controls.Add(Me.LabelMovingAverageOrder1Range)
        Me.GroupBoxSmoothingFilterSetting.Controls.Add(Me.LabelSmoothingFilterTitle)
        Me.GroupBoxSmoothingFilterSetting.Controls.Add(Me.TextBoxMovingAverageOrder)
        Me.GroupBoxSmoothingFilterSetting.Controls.Add(Me.LabelMovingAverageOrderUnit)
        Me.GroupBoxSmoothingFilterSetting.Controls.Add(Me.LabelMovingAverageOrder)
        resources.ApplyResources(Me.GroupBoxSmoothingFilterSetting, "GroupBoxSmoothingFilterSetting")
        Me.GroupBoxSmoothingFilterSetting.Name = "GroupBoxSmoothingFilterSetting"
        Me.GroupBoxSmoothingFilterSetting.TabStop = False
        '
        'LabelSmoothingFilterTitle
        '
        resources.ApplyResources(Me.LabelSmoothingFilterTitle, "LabelSmoothingFilterTitle")
        Me.LabelSmoothingFilterTitle.Name = "LabelSmoothingFilterTitle"
        '
        'TextBoxMovingAverageOrder
        '
        resources.ApplyResources(Me.TextBoxMovingAverageOrder, "TextBoxMovingAverageOrder")
        Me.TextBoxMovingAverageOrder.Name = "TextBoxMovingAverageOrder"
        '
        'LabelMovingAverageOrderUnit
        '
        resources.ApplyResources(Me.LabelMovingAverageOrderUnit, "LabelMovingAverageOrderUnit")
        Me.LabelMovingAverageOrderUnit.Name = "LabelMovingAverageOrderUnit"
        '
        'LabelMovingAverageOrder
        '
        resources.ApplyResources(Me.LabelMovingAverageOrder, "LabelMovingAverageOrder")
        Me.LabelMovingAverageOrder.Name = "LabelMovingAverageOrder"
        '
        'GroupBoxNotchFilterSetting
        '
        Me.GroupBoxNotchFilterSetting.Controls.Add(Me.LabelTorqueNotchFilterFrequencyUnit)
        Me.GroupBoxNotchFilterSetting.Controls.Add(Me.LabelNotchFilterTitle)
        Me.GroupBoxNotchFilterSetting.Controls.Add(Me.TextBoxNotchFilterDepth)
        Me.GroupBoxNotchFilterSetting.Controls.Add(Me.LabelNotchFilterDepthUnit)
        Me.GroupBoxNotchFilterSetting.Controls.Add(Me.LabelNotchFilterDepth)
        Me.GroupBoxNotchFilterSetting.Controls.Add(Me.TextBoxNotchFilterWidth)
        Me.GroupBoxNotchFilterSetting.Controls.Add(Me.LabelNotchFilterWidthUnit)
        Me.GroupBoxNotchFilterSetting.Controls.Add(Me.LabelNotchFilterWidth)
        Me.GroupBoxNotchFilterSetting.Controls.Add(Me.TextBoxNotchFilterFrequency)
        Me.GroupBoxNotchFilterSetting.Controls.Add(Me.LabelNotchFilterFrequencyUnit)
        Me.GroupBoxNotchFilterSetting.Controls.Add(Me.LabelNotchFilterFrequency)
        Me.GroupBoxNotchFilterSetting.Controls.Add(Me.LabelTorqueNotchFilterFrequencyPastRange)
        Me.GroupBoxNotchFilterSetting.Controls.Add(Me.LabelTorqueNotchFilterFrequencyRange)
        Me.GroupBoxNotchFilterSetting.Controls.Add(Me.LabelTorqueNotchFilterDepthRange)
        Me.GroupBoxNotchFilterSetting.Controls.Add(Me.LabelTorqueNotchFilterWidthRange)
        Me.GroupBoxNotchFilterSetting.Controls.Add(Me.LabelPostionCommandNotchFilterWidthRange)
        Me.GroupBoxNotchFilterSetting.Controls.Add(Me.LabelPostionCommandNotchFilterDepthRange)
        Me.GroupBoxNotchFilterSetting.Controls.Add(Me.LabelPostionCommandNotchFilterFrequencyRange)
        resources.ApplyResources(Me.GroupBoxNotchFilterSetting, "GroupBoxNotchFilterSetting")
        Me.GroupBoxNotchFilterSetting.Name = "GroupBoxNotchFilterSetting"
        Me.GroupBoxNotchFilterSetting.TabStop = False
        '
        'LabelTorqueNotchFilterFrequencyUnit
        '
        resources.ApplyResources(Me.LabelTorqueNotchFilterFrequencyUnit, "LabelTorqueNotchFilterFrequencyUnit")
        Me.LabelTorqueNotchFilterFrequencyUnit.Name = "LabelTorqueNotchFilterFrequencyUnit"
        '
        'LabelNotchFilterTitle
        '
        resources.ApplyResources(Me.LabelNotchFilterTitle, "LabelNotchFilterTitle")
        Me.LabelNotchFilterTitle.Name = "LabelNotchFilterTitle"
        '
        'TextBoxNotchFilterDepth
        '
        resources.ApplyResources(Me.TextBoxNotchFilterDepth, "TextBoxNotchFilterDepth")
        Me.TextBoxNotchFilterDepth.Name = "TextBoxNotchFilterDepth"
        '
        'LabelNotchFilterDepthUnit
        '
        resources.ApplyResources(Me.LabelNotchFilterDepthUnit, "LabelNotchFilterDepthUnit")
        Me.LabelNotchFilterDepthUnit.Name = "LabelNotchFilterDepthUnit"
        '
        'LabelNotchFilterDepth
        '
        resources.ApplyResources(Me.LabelNotchFilterDepth, "LabelNotchFilterDepth")
        Me.LabelNotchFilterDepth.Name = "LabelNotchFilterDepth"
        '
        'TextBoxNotchFilterWidth
        '
        resources.ApplyResources(Me.TextBoxNotchFilterWidth, "TextBoxNotchFilterWidth")
        Me.TextBoxNotchFilterWidth.Name = "TextBoxNotchFilterWidth"
        '
        'LabelNotchFilterWidthUnit
        '
        resources.ApplyResources(Me.LabelNotchFilterWidthUnit, "LabelNotchFilterWidthUnit")
        Me.LabelNotchFilterWidthUnit.Name = "LabelNotchFilterWidthUnit"
        '
        'LabelNotchFilterWidth
        '
        resources.ApplyResources(Me.LabelNotchFilterWidth, "LabelNotchFilterWidth")
        Me.LabelNotchFilterWidth.Name = "LabelNotchFilterWidth"
        '
        'TextBoxNotchFilterFrequency
        '
        resources.ApplyResources(Me.TextBoxNotchFilterFrequency, "TextBoxNotchFilterFrequency")
        Me.TextBoxNotchFilterFrequency.Name = "TextBoxNotchFilterFrequency"
        '
        'LabelNotchFilterFrequencyUnit
        '
        resources.ApplyResources(Me.LabelNotchFilterFrequencyUnit, "LabelNotchFilterFrequencyUnit")
        Me.LabelNotchFilterFrequencyUnit.Name = "LabelNotchFilterFrequencyUnit"
        '
        'LabelNotchFilterFrequency
        '
        resources.ApplyResources(Me.LabelNotchFilterFrequency, "LabelNotchFilterFrequency")
        Me.LabelNotchFilterFrequency.Name = "LabelNotchFilterFrequency"
        '
        'LabelTimeConstant
        '
        resources.ApplyResources(Me.LabelTimeConstant, "LabelTimeConstant")
        Me.LabelTimeConstant.Name = "LabelTimeConstant"
        '
        'LabelTimeConstantUnit
        '
        resources.ApplyResources(Me.LabelTimeConstantUnit, "LabelTimeConstantUnit")
        Me.LabelTimeConstantUnit.Name = "LabelTimeConstantUnit"
        '
        'TextBoxTimeConstant
        '
        resources.ApplyResources(Me.TextBoxTimeConstant, "TextBoxTimeConstant")
        Me.TextBoxTimeConstant.Name = "TextBoxTimeConstant"
        '
        'LabelLowPassFilterTitle
        '
        resources.ApplyResources(Me.LabelLowPassFilterTitle, "LabelLowPassFilterTitle")
        Me.LabelLowPassFilterTitle.Name = "LabelLowPassFilterTitle"
        '
        'CheckBoxAutoSetting
        '
        resources.ApplyResources(Me.CheckBoxAutoSetting, "CheckBoxAutoSetting")
        Me.CheckBoxAutoSetting.Name = "CheckBoxAutoSetting"
        Me.CheckBoxAutoSetting.UseVisualStyleBackColor = True
        '
        'GroupBoxLowPassFilterSetting
        '
        Me.GroupBoxLowPassFilterSetting.Controls.Add(Me.LabelTimeConstantRange)
        Me.GroupBoxLowPassFilterSetting.Controls.Add(Me.CheckBoxAutoSetting)
        Me.GroupBoxLowPassFilterSetting.Controls.Add(Me.LabelLowPassFilterTitle)
        Me.GroupBoxLowPassFilterSetting.Controls.Add(Me.TextBoxTimeConstant)
        Me.GroupBoxLowPassFilterSetting.Controls.Add(Me.LabelTimeConstantUnit)
        Me.GroupBoxLowPassFilterSetting.Controls.Add(Me.LabelTimeConstant)
        resources.ApplyResources(Me.GroupBoxLowPassFilterSetting, "GroupBoxLowPassFilterSetting")
        Me.GroupBoxLowPassFilterSetting.Name = "GroupBoxLowPassFilterSetting"
        Me.GroupBoxLowPassFilterSetting.TabStop = False
        '
        'LabelGammaNotchFilterFrequency
        '
        resources.ApplyResources(Me.LabelGammaNotchFilterFrequency, "LabelGammaNotchFilterFrequency")
        Me.LabelGammaNotchFilterFrequency.Name = "LabelGammaNotchFilterFrequency"
        '
        'LabelGammaNotchFilterFrequencyUnit
        '
        resources.ApplyResources(Me.LabelGammaNotchFilterFrequencyUnit, "LabelGammaNotchFilterFrequencyUnit")
        Me.LabelGammaNotchFilterFrequencyUnit.Name = "LabelGammaNotchFilterFrequencyUnit"
        '
        'TextBoxGammaNotchFilterFrequency
        '
        resources.ApplyResources(Me.TextBoxGammaNotchFilterFrequency, "TextBoxGammaNotchFilterFrequency")
        Me.TextBoxGammaNotchFilterFrequency.Name = "TextBoxGammaNotchFilterFrequency"
        '
        'LabelGammaNotchFilterGain
        '
        resources.ApplyResources(Me.LabelGammaNotchFilterGain, "LabelGammaNotchFilterGain")
        Me.LabelGammaNotchFilterGain.Name = "LabelGammaNotchFilterGain"
        '
        'LabelGammaNotchFilterGainUnit
        '
        resources.ApplyResources(Me.LabelGammaNotchFilterGainUnit, "LabelGammaNotchFilterGainUnit")
        Me.LabelGammaNotchFilterGainUnit.Name = "LabelGammaNotchFilterGainUnit"
        '
        'TextBoxGammaNotchFilterGain
        '
        resources.ApplyResources(Me.TextBoxGammaNotchFilterGain, "TextBoxGammaNotchFilterGain")
        Me.TextBoxGammaNotchFilterGain.Name = "TextBoxGammaNotchFilterGain"
        '
        'LabelGammaNotchFilterDepth
        '
        resources.ApplyResources(Me.LabelGammaNotchFilterDepth, "LabelGammaNotchFilterDepth")
        Me.LabelGammaNotchFilterDepth.Name = "LabelGammaNotchFilterDepth"
        '
        'LabelGammaNotchFilterDepthUnit
        '
        resources.ApplyResources(Me.LabelGammaNotchFilterDepthUnit, "LabelGammaNotchFilterDepthUnit")
        Me.LabelGammaNotchFilterDepthUnit.Name = "LabelGammaNotchFilterDepthUnit"
        '
        'TextBoxGammaNotchFilterDepth
        '
        resources.ApplyResources(Me.TextBoxGammaNotchFilterDepth, "TextBoxGammaNotchFilterDepth")
        Me.TextBoxGammaNotchFilterDepth.Name = "TextBoxGammaNotchFilterDepth"
        '
        'LabelGammaNotchFilterTitle
        '
        resources.ApplyResources(Me.LabelGammaNotchFilterTitle, "LabelGammaNotchFilterTitle")
        Me.LabelGammaNotchFilterTitle.Name = "LabelGammaNotchFilterTitle"
        '
        'GroupBoxHighFrequencyGainSetting
        '
        Me.GroupBoxHighFrequencyGainSetting.Controls.Add(Me.LabelGammaNotchFilterDepthRange)
        Me.GroupBoxHighFrequencyGainSetting.Controls.Add(Me.LabelGammaNotchFilterGainRange)
        Me.GroupBoxHighFrequencyGainSetting.Controls.Add(Me.LabelGammaNotchFilterFrequencyRange)
        Me.GroupBoxHighFrequencyGainSetting.Controls.Add(Me.LabelGammaNotchFilterTitle)
        Me.GroupBoxHighFrequencyGainSetting.Controls.Add(Me.TextBoxGammaNotchFilterDepth)
        Me.GroupBoxHighFrequencyGainSetting.Controls.Add(Me.LabelGammaNotchFilterDepthUnit)
        Me.GroupBoxHighFrequencyGainSetting.Controls.Add(Me.LabelGammaNotchFilterDepth)
        Me.GroupBoxHighFrequencyGainSetting.Controls.Add(Me.TextBoxGammaNotchFilterGain)
        Me.GroupBoxHighFrequencyGainSetting.Controls.Add(Me.LabelGammaNotchFilterGainUnit)
        Me.GroupBoxHighFrequencyGainSetting.Controls.Add(Me.LabelGammaNotchFilterGain)
        Me.GroupBoxHighFrequencyGainSetting.Controls.Add(Me.TextBoxGammaNotchFilterFrequency)
        Me.GroupBoxHighFrequencyGainSetting.Controls.Add(Me.LabelGammaNotchFilterFrequencyUnit)
        Me.GroupBoxHighFrequencyGainSetting.Controls.Add(Me.LabelGammaNotchFilterFrequency)
        resources.ApplyResources(Me.GroupBoxHighFrequencyGainSetting, "GroupBoxHighFrequencyGainSetting")
        Me.GroupBoxHighFrequencyGainSetting.Name = "GroupBoxHighFrequencyGainSetting"
        Me.GroupBoxHighFrequencyGainSetting.TabStop = False
        '
        'LabelTorqueNotchFilterWidthRange
        '
        resources.ApplyResources(Me.LabelTorqueNotchFilterWidthRange, "LabelTorqueNotchFilterWidthRange")
        Me.LabelTorqueNotchFilterWidthRange.Name = "LabelTorqueNotchFilterWidthRange"
        '
        'LabelTorqueNotchFilterDepthRange
        '
        resources.ApplyResources(Me.LabelTorqueNotchFilterDepthRange, "LabelTorqueNotchFilterDepthRange")
        Me.LabelTorqueNotchFilterDepthRange.Name = "LabelTorqueNotchFilterDepthRange"
        '
        'LabelPostionCommandNotchFilterFrequencyRange
        '
        resources.ApplyResources(Me.LabelPostionCommandNotchFilterFrequencyRange, "LabelPostionCommandNotchFilterFrequencyRange")
        Me.LabelPostionCommandNotchFilterFrequencyRange.Name = "LabelPostionCommandNotchFilterFrequencyRange"
        '
        'LabelTorqueNotchFilterFrequencyRange
        '
        resources.ApplyResources(Me.LabelTorqueNotchFilterFrequencyRange, "LabelTorqueNotchFilterFrequencyRange")
        Me.LabelTorqueNotchFilterFrequencyRange.Name = "LabelTorqueNotchFilterFrequencyRange"
        '
        'LabelTorqueNotchFilterFrequencyPastRange
        '
        resources.ApplyResources(Me.LabelTorqueNotchFilterFrequencyPastRange, "LabelTorqueNotchFilterFrequencyPastRange")
        Me.LabelTorqueNotchFilterFrequencyPastRange.Name = "LabelTorqueNotchFilterFrequencyPastRange"
        '
        'LabelMovingAverageOrder1Range
        '
        resources.ApplyResources(Me.LabelMovingAverageOrder1Range, "LabelMovingAverageOrder1Range")
        Me.LabelMovingAverageOrder1Range.Name = "LabelMovingAverageOrder1Range"
        '
        'LabelMovingAverageOrder2Range
        '
        resources.ApplyResources(Me.LabelMovingAverageOrder2Range, "LabelMovingAverageOrder2Range")
        Me.LabelMovingAverageOrder2Range.Name = "LabelMovingAverageOrder2Range"
        '
        'LabelGammaNotchFilterFrequencyRange
        '
        resources.ApplyResources(Me.LabelGammaNotchFilterFrequencyRange, "LabelGammaNotchFilterFrequencyRange")
        Me.LabelGammaNotchFilterFrequencyRange.Name = "LabelGammaNotchFilterFrequencyRange"
        '
        'LabelGammaNotchFilterGainRange
        '
        resources.ApplyResources(Me.LabelGammaNotchFilterGainRange, "LabelGammaNotchFilterGainRange")
        Me.LabelGammaNotchFilterGainRange.Name = "LabelGammaNotchFilterGainRange"
        '
        'LabelGammaNotchFilterDepthRange
        '
        resources.ApplyResources(Me.LabelGammaNotchFilterDepthRange, "LabelGammaNotchFilterDepthRange")
        Me.LabelGammaNotchFilterDepthRange.Name = "LabelGammaNotchFilterDepthRange"
        '
        'LabelTimeConstantRange
        '
        resources.ApplyResources(Me.LabelTimeConstantRange, "LabelTimeConstantRange")
        Me.LabelTimeConstantRange.Name = "LabelTimeConstantRange"
        '
        'LabelPostionCommandNotchFilterWidthRange
        '
        resources.ApplyResources(Me.LabelPostionCommandNotchFilterWidthRange, "LabelPostionCommandNotchFilterWidthRange")
        Me.LabelPostionCommandNotchFilterWidthRange.Name = "LabelPostionCommandNotchFilterWidthRange"
        '
        'LabelPostionCommandNotchFilterDepthRange
        '
        resources.ApplyResources(Me.LabelPostionCommandNotchFilterDepthRange, "LabelPostionCommandNotchFilterDepthRange")
        Me.LabelPostionCommandNotchFilterDepthRange.Name = "LabelPostionCommandNotchFilterDepthRange"
        '
        'FilterSetting
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.ButtonFilterSettingCancel)
        Me.Controls.Add(Me.ButtonFilterSettingOK)
        Me.Controls.Add(Me.GroupBoxNotchFilterSetting)
        Me.Controls.Add(Me.GroupBoxSmoothingFilterSetting)
        Me.Controls.Add(Me.GroupBoxHighFrequencyGainSetting)
        Me.Controls.Add(Me.GroupBoxLowPassFilterSetting)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FilterSetting"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.GroupBoxSmoothingFilterSetting.ResumeLayout(False)
        Me.GroupBoxSmoothingFilterSetting.PerformLayout()
        Me.GroupBoxNotchFilterSetting.ResumeLayout(False)
        Me.GroupBoxNotchFilterSetting.PerformLayout()
        Me.GroupBoxLowPassFilterSetting.ResumeLayout(False)
        Me.GroupBoxLowPassFilterSetting.PerformLayout()
        Me.GroupBoxHighFrequencyGainSetting.ResumeLayout(False)
        Me.GroupBoxHighFrequencyGainSetting.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonFilterSettingOK As System.Windows.Forms.Button
    Friend WithEvents ButtonFilterSettingCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBoxSmoothingFilterSetting As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxMovingAverageOrder As System.Windows.Forms.TextBox
    Friend WithEvents LabelMovingAverageOrderUnit As System.Windows.Forms.Label
    Friend WithEvents LabelMovingAverageOrder As System.Windows.Forms.Label
    Friend WithEvents GroupBoxNotchFilterSetting As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxNotchFilterFrequency As System.Windows.Forms.TextBox
    Friend WithEvents LabelNotchFilterFrequencyUnit As System.Windows.Forms.Label
    Friend WithEvents LabelNotchFilterFrequency As System.Windows.Forms.Label
    Friend WithEvents LabelSmoothingFilterTitle As System.Windows.Forms.Label
    Friend WithEvents LabelNotchFilterTitle As System.Windows.Forms.Label
    Friend WithEvents TextBoxNotchFilterDepth As System.Windows.Forms.TextBox
    Friend WithEvents LabelNotchFilterDepthUnit As System.Windows.Forms.Label
    Friend WithEvents LabelNotchFilterDepth As System.Windows.Forms.Label
    Friend WithEvents TextBoxNotchFilterWidth As System.Windows.Forms.TextBox
    Friend WithEvents LabelNotchFilterWidthUnit As System.Windows.Forms.Label
    Friend WithEvents LabelNotchFilterWidth As System.Windows.Forms.Label
    Friend WithEvents LabelTimeConstant As System.Windows.Forms.Label
    Friend WithEvents LabelTimeConstantUnit As System.Windows.Forms.Label
    Friend WithEvents TextBoxTimeConstant As System.Windows.Forms.TextBox
    Friend WithEvents LabelLowPassFilterTitle As System.Windows.Forms.Label
    Friend WithEvents CheckBoxAutoSetting As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxLowPassFilterSetting As System.Windows.Forms.GroupBox
    Friend WithEvents LabelGammaNotchFilterFrequency As System.Windows.Forms.Label
    Friend WithEvents LabelGammaNotchFilterFrequencyUnit As System.Windows.Forms.Label
    Friend WithEvents TextBoxGammaNotchFilterFrequency As System.Windows.Forms.TextBox
    Friend WithEvents LabelGammaNotchFilterGain As System.Windows.Forms.Label
    Friend WithEvents LabelGammaNotchFilterGainUnit As System.Windows.Forms.Label
    Friend WithEvents TextBoxGammaNotchFilterGain As System.Windows.Forms.TextBox
    Friend WithEvents LabelGammaNotchFilterDepth As System.Windows.Forms.Label
    Friend WithEvents LabelGammaNotchFilterDepthUnit As System.Windows.Forms.Label
    Friend WithEvents TextBoxGammaNotchFilterDepth As System.Windows.Forms.TextBox
    Friend WithEvents LabelGammaNotchFilterTitle As System.Windows.Forms.Label
    Friend WithEvents GroupBoxHighFrequencyGainSetting As System.Windows.Forms.GroupBox
    Friend WithEvents LabelTorqueNotchFilterFrequencyUnit As System.Windows.Forms.Label
    Friend WithEvents LabelTorqueNotchFilterDepthRange As System.Windows.Forms.Label
    Friend WithEvents LabelTorqueNotchFilterWidthRange As System.Windows.Forms.Label
    Friend WithEvents LabelTorqueNotchFilterFrequencyPastRange As System.Windows.Forms.Label
    Friend WithEvents LabelTorqueNotchFilterFrequencyRange As System.Windows.Forms.Label
    Friend WithEvents LabelPostionCommandNotchFilterFrequencyRange As System.Windows.Forms.Label
    Friend WithEvents LabelMovingAverageOrder2Range As System.Windows.Forms.Label
    Friend WithEvents LabelMovingAverageOrder1Range As System.Windows.Forms.Label
    Friend WithEvents LabelGammaNotchFilterDepthRange As System.Windows.Forms.Label
    Friend WithEvents LabelGammaNotchFilterGainRange As System.Windows.Forms.Label
    Friend WithEvents LabelGammaNotchFilterFrequencyRange As System.Windows.Forms.Label
    Friend WithEvents LabelTimeConstantRange As System.Windows.Forms.Label
    Friend WithEvents LabelPostionCommandNotchFilterDepthRange As System.Windows.Forms.Label
    Friend WithEvents LabelPostionCommandNotchFilterWidthRange As System.Windows.Forms.Label
End Class
