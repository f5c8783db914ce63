''' <summary>
''' Dialog form that edits the filter settings behind seven position and torque filter switches,
''' using two record tables built at construction from the constant number arrays. A caller chooses
''' a switch and mode through SetFilterSettingViewType, which stores that mode as the switch's value
''' and shows only the group box and range labels for the mode, filling its text boxes from stored
''' records. Every lookup first turns the current switch, mode and item type into a main/sub number
''' pair, then finds the stored row that matches on those fields. Typed input is limited to digits
''' and clamped to the record's min and max on Enter or focus loss. OK writes the mode and box
''' values back with change set to True, while Cancel writes none of them. Separate members keep one
''' value per switch and up to 18 text-box-keyed records for a wave monitor.
''' </summary>
Public Class FilterSetting

    'フィルタ設定項目
    Public Enum ParamType As Integer
        ''' <summary>
        ''' Declaration order fixes the numbers, NON being 0 and TIMECONSTANT 7; column 2 of the
        ''' settings array holds these members, and the records' type field is compared against
        ''' them.
        ''' </summary>
        NON = 0
        MOVINGAVERAGEORDER     '移動平均フィルタ次数
        FREQUENCY              '遮断周波数
        WIDTH                  '幅
        DEPTH                  '深さ
        GAIN                   'ゲイン
        ''' <summary>
        ''' Used only by the TRQ_1ST LOWPASS row, whose parameter 160/2 shares main number 160 with
        ''' the three torque switches; ViewSettingType shows it as a check box, where any nonzero
        ''' value means checked.
        ''' </summary>
        AUTOSETTING            '自動設定
        TIMECONSTANT           '時定数
    End Enum

    '設定方法
    Public Enum SettingMode As Integer
        ''' <summary>
        ''' Members run 0 to 6 in order, and for POS_1ST to POS_3RD SetSwitchingParam stores this
        ''' number itself as the switch value, e.g. GAMMANOTCH as 3. FILTEROFF (0) marks the rows
        ''' both table builders skip, and it shows no group box.
        ''' </summary>
        FILTEROFF
        COMMANDSMOOTHING            '位置指令平滑フィルタ
        NOTCH                       'ノッチフィルタ　※位置はモードごとに異なる
        GAMMANOTCH                  'ガンマフィルタ　
        LOWPASS                     'ローパスフィルタ
        TORQUENOTCH                 'トルク除去フィルタ
        COMMANDSMOOTHING2           '位置指令平滑フィルタ２
    End Enum

    '切替え項目
    Public Enum SwitchingType As Integer
        ''' <summary>
        ''' NON is 0 and has no row in either number array, so lookups with it find nothing. Order
        ''' matters: SetSwitchingParam and GetSwitchingParamValue treat every member after POS_3RD
        ''' (POS_4TH and the three TRQ members) as a switch whose active state is stored as 1.
        ''' </summary>
        NON
        POS_1ST
        POS_2ND
        POS_3RD
        POS_4TH
        TRQ_1ST
        TRQ_2ND
        TRQ_3RD
    End Enum

    'フィルタ設定パラメタテーブル型
    Public Structure WaveMonitorSwitchingValue
        ''' <summary>
        ''' One value per switch for the wave monitor, written and read by switch through
        ''' Set/GetWaveMonitorSwitchingValue; NON has no field.
        ''' </summary>
        Dim Pos1stValue As UShort
        Dim Pos2ndValue As UShort
        Dim Pos3rdValue As UShort
        Dim Pos4thValue As UShort
        Dim Trq1stValue As UShort
        Dim Trq2ndValue As UShort
        Dim Trq3rdValue As UShort
    End Structure

    'フィルタ設定パラメタテーブル型
    Public Structure FilterSettingParam

        ''' <summary>
        ''' Switting, mode and type, together with MainNo and SubNo, form the key that the value
        ''' lookups match on, because one number pair can serve several modes.
        ''' </summary>
        Dim Switting As SwitchingType '切替え項目
        Dim mode As SettingMode       '設定方法
        Dim type As ParamType         '設定項目
        Dim MainNo As UShort          'メインナンバー
        Dim SubNo As UShort           'サブナンバー
        ''' <summary>
        ''' min, max and def are not filled by the table builders; GetFilterSettingRange reads them
        ''' and SettingTextBox_CheckValue clamps input to min and max.
        ''' </summary>
        Dim min As UShort             '下限
        Dim max As UShort             '上限
        Dim def As UShort             'デフォルト値
        ''' <summary>
        ''' Held as decimal text: readers convert it with CUShort and writers store CStr of a
        ''' UShort.
        ''' </summary>
        Dim Value As String           '設定値
        ''' <summary>
        ''' Copied from the change argument of the write that last stored this record's value.
        ''' </summary>
        Dim change As Boolean         '変更有り
        Dim disable As Boolean        'unused setting.
        Dim modeName As String        '設定方法
        Dim typeName As String        '設定項目
        Dim unitName As String        '単位


    End Structure

    'ウェーブモニタフィルタ設定パラメタテーブル型
    Public Structure WaveMonitorFilterSettingParam
        ''' <summary>
        ''' Key of the slot: the wave monitor members find a slot by comparing this box's Handle
        ''' with the one passed in.
        ''' </summary>
        Dim textBox As TextBox
        Dim param As FilterSettingParam
    End Structure

    ''' <summary>
    ''' Current switch and mode. Every lookup without a switch or mode argument reads them through
    ''' the properties, so they must be set, normally by SetFilterSettingViewType, before values are
    ''' read or written.
    ''' </summary>
    Private m_SettingMode As SettingMode 'フィルタ設定方法
    Private m_SwitchingType As SwitchingType '切替え区分
    ''' <summary>
    ''' Built in the constructor from the switching number array, one record per switch with only
    ''' MainNo and SubNo filled; Value later holds the switch's stored mode number.
    ''' </summary>
    Private m_FilterSwitchingParamTbl() As FilterSettingParam 'フィルタ切替え設定テーブル
    ''' <summary>
    ''' Built in the constructor from the settings number array minus its FILTEROFF rows, in array
    ''' order, so the rows for one switch stay together.
    ''' </summary>
    Private m_FilterSettingParamTbl() As FilterSettingParam 'フィルタ設定値テーブル
    Private m_WaveMonitorSwitchingValue As WaveMonitorSwitchingValue
    ''' <summary>
    ''' Eighteen slots, indices 0 to 17, registered one at a time by
    ''' InitializeWaveMonitorSettingParamTbl.
    ''' </summary>
    Private m_WaveMonitorSettingParamTbl(18 - 1) As WaveMonitorFilterSettingParam


    ''' <summary>
    ''' Columns are switch, main number and sub number. For example, TRQ_3RD is parameter 160/3, and
    ''' POS_2ND and POS_3RD share main number 82 with sub numbers 0 and 1.
    ''' </summary>
    Private m_FilterSwitchingParamNumbers(,) As Object = { _
        {SwitchingType.POS_1ST, 66, 0}, _
        {SwitchingType.POS_2ND, 82, 0}, _
        {SwitchingType.POS_3RD, 82, 1}, _
        {SwitchingType.POS_4TH, 66, 1}, _
        {SwitchingType.TRQ_1ST, 160, 0}, _
        {SwitchingType.TRQ_2ND, 160, 1}, _
        {SwitchingType.TRQ_3RD, 160, 3} _
        }

    ''' <summary>
    ''' Columns are switch, mode, item type, main number, sub number, mode name, item name and unit.
    ''' A number pair can repeat under different modes: POS_1ST frequency 74/0 is listed under both
    ''' NOTCH and GAMMANOTCH, so the mode column is what keeps them apart.
    ''' </summary>
    Private m_FilterSettingParamNumbers(,) As Object = { _
        {SwitchingType.POS_1ST, SettingMode.FILTEROFF, ParamType.NON, 0, 0, My.Resources.WORD_FILTER_OFF, "-", "[-]"}, _
        {SwitchingType.POS_1ST, SettingMode.COMMANDSMOOTHING, ParamType.MOVINGAVERAGEORDER, 80, 0, My.Resources.WORD_SMOOTHING_FILTER, My.Resources.WORD_MOVING_AVERAGE_ORDER, My.Resources.WORD_MOVING_AVERAGE_ORDER_UNIT}, _
        {SwitchingType.POS_1ST, SettingMode.NOTCH, ParamType.FREQUENCY, 74, 0, My.Resources.WORD_NOTCH_FILTER, My.Resources.WORD_FREQUENCY, My.Resources.WORD_POSITION_COMMAND_FREQUENCY_UNIT}, _
        {SwitchingType.POS_1ST, SettingMode.NOTCH, ParamType.WIDTH, 75, 0, My.Resources.WORD_NOTCH_FILTER, My.Resources.WORD_WIDTH, My.Resources.WORD_WIDTH_UNIT}, _
        {SwitchingType.POS_1ST, SettingMode.NOTCH, ParamType.DEPTH, 79, 0, My.Resources.WORD_NOTCH_FILTER, My.Resources.WORD_DEPTH, My.Resources.WORD_DEPTH_UNIT}, _
        {SwitchingType.POS_1ST, SettingMode.GAMMANOTCH, ParamType.FREQUENCY, 74, 0, My.Resources.WORD_GAMMA_NOTCH_FILTER, My.Resources.WORD_FREQUENCY, My.Resources.WORD_POSITION_COMMAND_FREQUENCY_UNIT}, _
        {SwitchingType.POS_1ST, SettingMode.GAMMANOTCH, ParamType.GAIN, 76, 0, My.Resources.WORD_GAMMA_NOTCH_FILTER, My.Resources.WORD_GAIN, My.Resources.WORD_GAIN_UNIT}, _
        {SwitchingType.POS_1ST, SettingMode.GAMMANOTCH, ParamType.DEPTH, 79, 0, My.Resources.WORD_GAMMA_NOTCH_FILTER, My.Resources.WORD_DEPTH, My.Resources.WORD_DEPTH_UNIT}, _
        {SwitchingType.POS_2ND, SettingMode.FILTEROFF, ParamType.NON, 0, 0, My.Resources.WORD_FILTER_OFF, "-", "[-]"}, _
        {SwitchingType.POS_2ND, SettingMode.NOTCH, ParamType.FREQUENCY, 83, 0, My.Resources.WORD_NOTCH_FILTER, My.Resources.WORD_FREQUENCY, My.Resources.WORD_POSITION_COMMAND_FREQUENCY_UNIT}, _
        {SwitchingType.POS_2ND, SettingMode.NOTCH, ParamType.WIDTH, 84, 0, My.Resources.WORD_NOTCH_FILTER, My.Resources.WORD_WIDTH, My.Resources.WORD_WIDTH_UNIT}, _
        {SwitchingType.POS_2ND, SettingMode.NOTCH, ParamType.DEPTH, 86, 0, My.Resources.WORD_NOTCH_FILTER, My.Resources.WORD_DEPTH, My.Resources.WORD_DEPTH_UNIT}, _
        {SwitchingType.POS_2ND, SettingMode.GAMMANOTCH, ParamType.FREQUENCY, 83, 0, My.Resources.WORD_GAMMA_NOTCH_FILTER, My.Resources.WORD_FREQUENCY, My.Resources.WORD_POSITION_COMMAND_FREQUENCY_UNIT}, _
        {SwitchingType.POS_2ND, SettingMode.GAMMANOTCH, ParamType.GAIN, 85, 0, My.Resources.WORD_GAMMA_NOTCH_FILTER, My.Resources.WORD_GAIN, My.Resources.WORD_GAIN_UNIT}, _
        {SwitchingType.POS_2ND, SettingMode.GAMMANOTCH, ParamType.DEPTH, 86, 0, My.Resources.WORD_GAMMA_NOTCH_FILTER, My.Resources.WORD_DEPTH, My.Resources.WORD_DEPTH_UNIT}, _
        {SwitchingType.POS_3RD, SettingMode.FILTEROFF, ParamType.NON, 0, 0, My.Resources.WORD_FILTER_OFF, "-", "[-]"}, _
        {SwitchingType.POS_3RD, SettingMode.NOTCH, ParamType.FREQUENCY, 357, 0, My.Resources.WORD_NOTCH_FILTER, My.Resources.WORD_FREQUENCY, My.Resources.WORD_POSITION_COMMAND_FREQUENCY_UNIT}, _
        {SwitchingType.POS_3RD, SettingMode.NOTCH, ParamType.WIDTH, 358, 0, My.Resources.WORD_NOTCH_FILTER, My.Resources.WORD_WIDTH, My.Resources.WORD_WIDTH_UNIT}, _
        {SwitchingType.POS_3RD, SettingMode.NOTCH, ParamType.DEPTH, 360, 0, My.Resources.WORD_NOTCH_FILTER, My.Resources.WORD_DEPTH, My.Resources.WORD_DEPTH_UNIT}, _
        {SwitchingType.POS_3RD, SettingMode.GAMMANOTCH, ParamType.FREQUENCY, 357, 0, My.Resources.WORD_GAMMA_NOTCH_FILTER, My.Resources.WORD_FREQUENCY, My.Resources.WORD_POSITION_COMMAND_FREQUENCY_UNIT}, _
        {SwitchingType.POS_3RD, SettingMode.GAMMANOTCH, ParamType.GAIN, 359, 0, My.Resources.WORD_GAMMA_NOTCH_FILTER, My.Resources.WORD_GAIN, My.Resources.WORD_GAIN_UNIT}, _
        {SwitchingType.POS_3RD, SettingMode.GAMMANOTCH, ParamType.DEPTH, 360, 0, My.Resources.WORD_GAMMA_NOTCH_FILTER, My.Resources.WORD_DEPTH, My.Resources.WORD_DEPTH_UNIT}, _
        {SwitchingType.POS_4TH, SettingMode.FILTEROFF, ParamType.NON, 0, 0, My.Resources.WORD_FILTER_OFF, "-", "[-]"}, _
        {SwitchingType.POS_4TH, SettingMode.COMMANDSMOOTHING2, ParamType.MOVINGAVERAGEORDER, 81, 0, My.Resources.WORD_SMOOTHING_FILTER, My.Resources.WORD_MOVING_AVERAGE_ORDER, My.Resources.WORD_MOVING_AVERAGE_ORDER_UNIT}, _
        {SwitchingType.TRQ_1ST, SettingMode.FILTEROFF, ParamType.NON, 0, 0, My.Resources.WORD_FILTER_OFF, "-", "[-]"}, _
        {SwitchingType.TRQ_1ST, SettingMode.LOWPASS, ParamType.AUTOSETTING, 160, 2, "", "-", "[-]"}, _
        {SwitchingType.TRQ_1ST, SettingMode.LOWPASS, ParamType.TIMECONSTANT, 162, 0, My.Resources.WORD_LOW_PASS_FILTER, My.Resources.WORD_TIME_CONSTANT, My.Resources.WORD_TIME_CONSTANT_UNIT}, _
        {SwitchingType.TRQ_2ND, SettingMode.FILTEROFF, ParamType.NON, 0, 0, My.Resources.WORD_FILTER_OFF, "-", "[-]"}, _
        {SwitchingType.TRQ_2ND, SettingMode.TORQUENOTCH, ParamType.FREQUENCY, 168, 0, My.Resources.WORD_NOTCH_FILTER, My.Resources.WORD_FREQUENCY, My.Resources.WORD_FREQUENCY_UNIT}, _
        {SwitchingType.TRQ_2ND, SettingMode.TORQUENOTCH, ParamType.WIDTH, 169, 0, My.Resources.WORD_NOTCH_FILTER, My.Resources.WORD_WIDTH, My.Resources.WORD_WIDTH_UNIT}, _
        {SwitchingType.TRQ_2ND, SettingMode.TORQUENOTCH, ParamType.DEPTH, 170, 0, My.Resources.WORD_NOTCH_FILTER, My.Resources.WORD_DEPTH, My.Resources.WORD_DEPTH_UNIT}, _
        {SwitchingType.TRQ_3RD, SettingMode.FILTEROFF, ParamType.NON, 0, 0, My.Resources.WORD_FILTER_OFF, "-", "[-]"}, _
        {SwitchingType.TRQ_3RD, SettingMode.TORQUENOTCH, ParamType.FREQUENCY, 171, 0, My.Resources.WORD_NOTCH_FILTER, My.Resources.WORD_FREQUENCY, My.Resources.WORD_FREQUENCY_UNIT}, _
        {SwitchingType.TRQ_3RD, SettingMode.TORQUENOTCH, ParamType.WIDTH, 172, 0, My.Resources.WORD_NOTCH_FILTER, My.Resources.WORD_WIDTH, My.Resources.WORD_WIDTH_UNIT}, _
        {SwitchingType.TRQ_3RD, SettingMode.TORQUENOTCH, ParamType.DEPTH, 173, 0, My.Resources.WORD_NOTCH_FILTER, My.Resources.WORD_DEPTH, My.Resources.WORD_DEPTH_UNIT} _
    }

    ''' <summary>
    ''' Builds both lookup tables right after the designer setup; the lookup methods scan these
    ''' tables, so they must exist before the other members are used.
    ''' </summary>
    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        'フィルタ設定テーブルの初期設定
        InitializeFilterSwitchingParamTbl()
        InitializeFilterSettingParamsTbl()
    End Sub

    'フィルタ設定方法プロパティ
    Public Property FilterModeSetting() As SettingMode
        Get
            FilterModeSetting = m_SettingMode
        End Get
        Set(ByVal value As SettingMode)
            m_SettingMode = value
        End Set
    End Property

    'フィルタ設定方法プロパティ
    Public Property FilterTypeSwitting() As SwitchingType
        Get
            FilterTypeSwitting = m_SwitchingType
        End Get
        Set(ByVal value As SwitchingType)
            m_SwitchingType = value
        End Set
    End Property

    'フィルタ設定切り替えテーブルプロパティ
    Public Property FilterSwitchingParamTbl() As FilterSettingParam()
        Get
            ' Returns the array itself rather than a copy, so element writes by a caller change
            ' this form's table; the setter replaces the whole table.
            FilterSwitchingParamTbl = m_FilterSwitchingParamTbl
        End Get
        Set(ByVal value As FilterSettingParam())
            m_FilterSwitchingParamTbl = value
        End Set
    End Property

    'フィルタ設定値テーブルプロパティ
    Public Property FilterSettingParamsTbl() As FilterSettingParam()
        Get
            ' Same sharing as the switching table: callers get the live array, and assigning
            ' replaces it.
            FilterSettingParamsTbl = m_FilterSettingParamTbl
        End Get
        Set(ByVal value As FilterSettingParam())
            m_FilterSettingParamTbl = value
        End Set
    End Property

    'ウェーブモニタフィルタ設定値テーブルプロパティ
    Public Property IsWaveMonitorSwitchingValue() As WaveMonitorSwitchingValue
        Get
            IsWaveMonitorSwitchingValue = m_WaveMonitorSwitchingValue
        End Get
        Set(ByVal value As WaveMonitorSwitchingValue)
            m_WaveMonitorSwitchingValue = value
        End Set
    End Property

    'フィルタ設定値テーブルの初期設定を行う
    Public Sub InitializeFilterSwitchingParamTbl()

        ' topNo counts the copied rows; each kept row first enlarges the array with ReDim
        ' Preserve, which keeps the rows already copied, and then fills slot index.
        Dim topNo As Integer = 0
        Dim index As Integer

        For cnt As Integer = 0 To m_FilterSwitchingParamNumbers.GetUpperBound(0)
            If m_FilterSwitchingParamNumbers(cnt, 1) <> SettingMode.FILTEROFF Then

                index = topNo
                topNo = topNo + 1
                ReDim Preserve m_FilterSwitchingParamTbl(topNo)

                ' Only the numbers are copied, so Value stays Nothing until SetSwitchingParam or a
                ' caller fills it.
                m_FilterSwitchingParamTbl(index).MainNo = CUShort(m_FilterSwitchingParamNumbers(cnt, 1))
                m_FilterSwitchingParamTbl(index).SubNo = CUShort(m_FilterSwitchingParamNumbers(cnt, 2))

            End If
        Next
    End Sub

    'フィルタ設定値テーブルの初期設定を行う
    Public Sub InitializeFilterSettingParamsTbl()

        Dim topNo As Integer = 0
        Dim index As Integer

        For cnt As Integer = 0 To m_FilterSettingParamNumbers.GetUpperBound(0)
            ' FILTEROFF rows carry no parameter (0/0) and are left out, so POS_1ST, for instance,
            ' contributes seven records rather than eight.
            If m_FilterSettingParamNumbers(cnt, 1) <> SettingMode.FILTEROFF Then

                index = topNo
                topNo = topNo + 1
                ReDim Preserve m_FilterSettingParamTbl(topNo)

                ' CInt unboxes the stored enum as a number that is assigned back to the enum-typed
                ' field; min, max, def, Value and both flags keep their defaults.
                m_FilterSettingParamTbl(index).Switting = CInt(m_FilterSettingParamNumbers(cnt, 0))
                m_FilterSettingParamTbl(index).mode = CInt(m_FilterSettingParamNumbers(cnt, 1))
                m_FilterSettingParamTbl(index).type = CInt(m_FilterSettingParamNumbers(cnt, 2))
                m_FilterSettingParamTbl(index).MainNo = CUShort(m_FilterSettingParamNumbers(cnt, 3))
                m_FilterSettingParamTbl(index).SubNo = CUShort(m_FilterSettingParamNumbers(cnt, 4))
                m_FilterSettingParamTbl(index).modeName = CStr(m_FilterSettingParamNumbers(cnt, 5))
                m_FilterSettingParamTbl(index).typeName = CStr(m_FilterSettingParamNumbers(cnt, 6))
                m_FilterSettingParamTbl(index).unitName = CStr(m_FilterSettingParamNumbers(cnt, 7))

            End If
        Next
    End Sub

    'ウェーブモニタフィルタ設定テーブル
    Public Sub InitializeWaveMonitorSettingParamTbl(ByVal no As UShort, ByVal textBox As TextBox)
        ' Indices 18 and above are ignored because the table has 18 slots; each accepted call also
        ' resets that slot's record to an empty one.
        If no < m_WaveMonitorSettingParamTbl.Length Then
            m_WaveMonitorSettingParamTbl(no).textBox = textBox
            m_WaveMonitorSettingParamTbl(no).param = New FilterSettingParam
        End If
    End Sub

    'フォームロード
    Private Sub FormFilterSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '操作無効
        Owner.Enabled = False

        ' Manual placement, so the Left and Top computed below decide where the form appears.
        StartPosition = FormStartPosition.Manual

        'フォームサイズの決定
        Me.Width = 345
        Me.Height = 260

        'フォームの表示位置を決定する
        Me.Left = My.Forms.Form1.Left + (My.Forms.Form1.Width - Me.Width) / 2
        ' Together with the Left line, this centres the form on Form1. For example, Form1 at Top
        ' 50 with Height 600 gives 50 + (600 - 260) / 2 = 220; a half such as 327.5 for Left is
        ' rounded when stored in the Integer property.
        Me.Top = My.Forms.Form1.Top + (My.Forms.Form1.Height - Me.Height) / 2

        '初期フォーカス設定
        Me.ActiveControl = Me.ButtonFilterSettingCancel
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Undoes the Load handler's disabling of the owner. Both handlers read Owner, so the form has
    ''' to be shown with an owner set.
    ''' </summary>
    Private Sub FilterSetting_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        '操作有効
        Owner.Enabled = True
    End Sub

    ''' <summary>
    ''' Stores the switch mode and the visible boxes' values with change True, then closes the
    ''' dialog by setting DialogResult.
    ''' </summary>
    Private Sub ButtonFilterSettingOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFilterSettingOK.Click
        'フィルタ設定の内容を反映
        SetFilterSettingValue(True)

        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Passing False skips every write, so no box value reaches the tables before DialogResult
    ''' Cancel closes the form.
    ''' </summary>
    Private Sub ButtonFilterSettingCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFilterSettingCancel.Click
        'フィルタ設定取り消して,戻す
        SetFilterSettingValue(False)

        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    '入力キーチェック
    Private Sub SettingTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxMovingAverageOrder.KeyPress, TextBoxTimeConstant.KeyPress, TextBoxNotchFilterWidth.KeyPress, TextBoxNotchFilterFrequency.KeyPress, TextBoxNotchFilterDepth.KeyPress, TextBoxGammaNotchFilterGain.KeyPress, TextBoxGammaNotchFilterFrequency.KeyPress, TextBoxGammaNotchFilterDepth.KeyPress
        ' Accepts only '0' to '9' and Backspace, so a minus sign, decimal point or letter cannot
        ' be typed; the range check runs later, on Enter or focus loss.
        If (e.KeyChar < CChar("0") Or CChar("9") < e.KeyChar) And e.KeyChar <> vbBack Then
            'キャラクタ入力以外はキャンセル
            e.Handled = True
        End If
    End Sub

    '入力キーチェック
    Private Sub SettingTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxMovingAverageOrder.KeyDown, TextBoxTimeConstant.KeyDown, TextBoxNotchFilterWidth.KeyDown, TextBoxNotchFilterFrequency.KeyDown, TextBoxNotchFilterDepth.KeyDown, TextBoxGammaNotchFilterGain.KeyDown, TextBoxGammaNotchFilterFrequency.KeyDown, TextBoxGammaNotchFilterDepth.KeyDown
        ' Enter runs the same check as losing focus, so the clamped value shows before the box is
        ' left.
        Select Case e.KeyCode
            Case Keys.Enter
                SettingTextBox_CheckValue(sender)
        End Select
    End Sub

    Private Sub SettingTextBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxMovingAverageOrder.LostFocus, TextBoxTimeConstant.LostFocus, TextBoxNotchFilterWidth.LostFocus, TextBoxNotchFilterFrequency.LostFocus, TextBoxNotchFilterDepth.LostFocus, TextBoxGammaNotchFilterGain.LostFocus, TextBoxGammaNotchFilterFrequency.LostFocus, TextBoxGammaNotchFilterDepth.LostFocus
        ' sender is passed on as the TextBox that raised the event.
        SettingTextBox_CheckValue(sender)
    End Sub

    '値のチェック
    Private Sub SettingTextBox_CheckValue(ByVal textBox As TextBox)
        Dim min As Integer
        Dim max As Integer
        Dim def As Integer

        ' Starts at 0, and that value is kept for empty text and for text CInt cannot convert, so
        ' such input is clamped like a typed 0.
        Dim textBoxValue As Integer = 0

        min = 0
        max = 0
        def = 0

        Try
            If textBox.Text <> "" Then
                textBoxValue = CInt(textBox.Text)
            End If
        Catch ex As Exception
            textBoxValue = 0
        End Try

        ' Handle identifies which of the eight boxes raised the event. Both notch groups use the
        ' same ParamType members, and GetFilterSettingRange resolves them through the current
        ' switch and mode, so DEPTH is 79/0 for POS_1ST but 86/0 for POS_2ND. A box that matches
        ' no case keeps min and max at 0.
        Select Case textBox.Handle
            Case TextBoxMovingAverageOrder.Handle
                GetFilterSettingRange(ParamType.MOVINGAVERAGEORDER, max, min, def)
            Case TextBoxNotchFilterFrequency.Handle
                GetFilterSettingRange(ParamType.FREQUENCY, max, min, def)
            Case TextBoxNotchFilterWidth.Handle
                GetFilterSettingRange(ParamType.WIDTH, max, min, def)
            Case TextBoxNotchFilterDepth.Handle
                GetFilterSettingRange(ParamType.DEPTH, max, min, def)
            Case TextBoxGammaNotchFilterFrequency.Handle
                GetFilterSettingRange(ParamType.FREQUENCY, max, min, def)
            Case TextBoxGammaNotchFilterGain.Handle
                GetFilterSettingRange(ParamType.GAIN, max, min, def)
            Case TextBoxGammaNotchFilterDepth.Handle
                GetFilterSettingRange(ParamType.DEPTH, max, min, def)
            Case TextBoxTimeConstant.Handle
                GetFilterSettingRange(ParamType.TIMECONSTANT, max, min, def)
        End Select

        ' Clamps into min to max: with min 1 and max 10, '25' becomes '10', an empty box becomes
        ' '1', and '007' is rewritten as '7'.
        If textBoxValue < min Then
            textBox.Text = CStr(min)
        ElseIf textBoxValue > max Then
            textBox.Text = CStr(max)
        Else
            textBox.Text = CStr(textBoxValue)
        End If
    End Sub

    ''' <summary>
    ''' 指定された設定画面の設定を行う
    ''' </summary>
    ''' <param name="sw">フィルタの切り替え区分</param>
    ''' <param name="mode">フィルタの設定方法</param>
    ''' <remarks></remarks>
    Public Sub SetFilterSettingViewType(ByVal sw As SwitchingType, ByVal mode As SettingMode, Optional ByVal change As Boolean = False)
        ' The switch and mode are set first because SetSwitchingParam and ViewSettingType both
        ' read them through the properties.
        FilterTypeSwitting = sw
        FilterModeSetting = mode

        'フィルタ選択用パラメタ設定
        SetSwitchingParam(change)

        ' Shows the group for the new mode and loads its boxes from the stored records.
        ViewSettingType()
    End Sub

    ''' <summary>
    ''' フィルタ選択用パラメタ設定
    ''' </summary>
    ''' <param name="change"></param>
    ''' <remarks></remarks>
    Private Sub SetSwitchingParam(ByVal change As Boolean)

        Dim MainNo As UShort = 0
        Dim SubNo As UShort = 0
        Dim modeValue As UShort = 0

        ' The default switch value is the mode's own number, e.g. NOTCH on POS_2ND stores 2.
        modeValue = CUShort(FilterModeSetting)

        ' For POS_4TH and the torque switches, the listed modes all collapse to 1, e.g. LOWPASS
        ' (4) on TRQ_1ST stores 1; FILTEROFF and any unlisted mode keep their enum number.
        If FilterTypeSwitting > SwitchingType.POS_3RD Then
            Select Case FilterModeSetting
                Case SettingMode.COMMANDSMOOTHING2
                    modeValue = 1
                Case SettingMode.LOWPASS
                    modeValue = 1
                Case SettingMode.NOTCH
                    modeValue = 1
                Case SettingMode.TORQUENOTCH
                    modeValue = 1
            End Select
        End If

        'フィルタ選択スイッチの番号を取得
        GetSwitchingParamNo(FilterTypeSwitting, MainNo, SubNo)

        'フィルタ選択スイッチの値を取得
        For cnt As Integer = 0 To FilterSwitchingParamTbl.Length - 1
            ' Matches on the switch's number pair from GetSwitchingParamNo and writes only the
            ' first hit; if no record matches, nothing is stored.
            If FilterSwitchingParamTbl(cnt).MainNo = MainNo And FilterSwitchingParamTbl(cnt).SubNo = SubNo Then
                FilterSwitchingParamTbl(cnt).Value = CStr(modeValue)
                FilterSwitchingParamTbl(cnt).change = change
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads the stored switch value and, for POS_4TH and later, turns a stored 1 back into a mode:
    ''' COMMANDSMOOTHING2 (6) for POS_4TH, LOWPASS (4) for TRQ_1ST and TORQUENOTCH (5) for TRQ_2ND
    ''' and TRQ_3RD. Other values are returned as stored, and 0 is returned when no record matches.
    ''' </summary>
    Public Function GetSwitchingParamValue(ByVal sw As SwitchingType) As UShort

        'フィルタ選択スイッチの番号を取得
        Dim MainNo As UShort = 0
        Dim SubNo As UShort = 0
        Dim value As UShort = 0
        GetSwitchingParamValue(sw, MainNo, SubNo, value)

        If sw >= SwitchingType.POS_4TH Then
            Select Case sw
                Case SwitchingType.POS_4TH
                    If value = 1 Then value = SettingMode.COMMANDSMOOTHING2
                Case SwitchingType.TRQ_1ST
                    If value = 1 Then value = SettingMode.LOWPASS
                Case SwitchingType.TRQ_2ND
                    If value = 1 Then value = SettingMode.TORQUENOTCH
                Case SwitchingType.TRQ_3RD
                    If value = 1 Then value = SettingMode.TORQUENOTCH
            End Select
        End If

        Return value
    End Function

    ''' <summary>
    ''' フィルタ選択番号
    ''' </summary>
    ''' <param name="sw">フィルタ選択区分</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Sub GetSwitchingParamValue(ByVal sw As SwitchingType, ByRef mainNo As UShort, ByRef subNo As UShort, ByRef value As UShort)

        'フィルタ選択スイッチの番号を取得
        GetSwitchingParamNo(sw, mainNo, subNo)

        'フィルタ選択スイッチの値を取得
        For cnt As Integer = 0 To FilterSwitchingParamTbl.Length - 1
            If FilterSwitchingParamTbl(cnt).MainNo = mainNo And FilterSwitchingParamTbl(cnt).SubNo = subNo Then
                ' If no record has the switch's numbers, value keeps whatever the caller passed
                ' in.
                value = CUShort(FilterSwitchingParamTbl(cnt).Value)
                Exit For
            End If
        Next
    End Sub

    'フィルタ設定の表示の切り替え
    Private Sub ViewSettingType()

        '全非表示
        GroupBoxSmoothingFilterSetting.Visible = False
        ' Every group box and range label is hidden first, so only those for the current mode show
        ' afterwards; FILTEROFF matches no case below and leaves everything hidden.
        GroupBoxNotchFilterSetting.Visible = False
        GroupBoxHighFrequencyGainSetting.Visible = False
        GroupBoxLowPassFilterSetting.Visible = False

        LabelTorqueNotchFilterFrequencyRange.Visible = False
        LabelTorqueNotchFilterFrequencyPastRange.Visible = False
        LabelPostionCommandNotchFilterFrequencyRange.Visible = False

        LabelTorqueNotchFilterWidthRange.Visible = False
        LabelPostionCommandNotchFilterWidthRange.Visible = False

        LabelTorqueNotchFilterDepthRange.Visible = False
        LabelPostionCommandNotchFilterDepthRange.Visible = False

        LabelTorqueNotchFilterFrequencyUnit.Visible = False
        LabelMovingAverageOrder2Range.Visible = False

        '設定タイプにより表示切り替え
        Select Case FilterModeSetting
            Case SettingMode.COMMANDSMOOTHING
                GroupBoxSmoothingFilterSetting.Visible = True
                ' Box texts come from the stored records for the current switch and mode, which is
                ' why both must be set before this runs.
                TextBoxMovingAverageOrder.Text = CStr(GetFilterSettingValue(ParamType.MOVINGAVERAGEORDER))

            Case SettingMode.NOTCH
                ' NOTCH and TORQUENOTCH share this group box and its three text boxes; only the
                ' range labels differ.
                GroupBoxNotchFilterSetting.Visible = True
                LabelPostionCommandNotchFilterFrequencyRange.Visible = True
                LabelPostionCommandNotchFilterWidthRange.Visible = True
                LabelPostionCommandNotchFilterDepthRange.Visible = True
                TextBoxNotchFilterFrequency.Text = CStr(GetFilterSettingValue(ParamType.FREQUENCY))
                TextBoxNotchFilterWidth.Text = CStr(GetFilterSettingValue(ParamType.WIDTH))
                TextBoxNotchFilterDepth.Text = CStr(GetFilterSettingValue(ParamType.DEPTH))

            Case SettingMode.GAMMANOTCH
                GroupBoxHighFrequencyGainSetting.Visible = True
                TextBoxGammaNotchFilterFrequency.Text = CStr(GetFilterSettingValue(ParamType.FREQUENCY))
                TextBoxGammaNotchFilterGain.Text = CStr(GetFilterSettingValue(ParamType.GAIN))
                TextBoxGammaNotchFilterDepth.Text = CStr(GetFilterSettingValue(ParamType.DEPTH))

            Case SettingMode.LOWPASS
                GroupBoxLowPassFilterSetting.Visible = True
                TextBoxTimeConstant.Text = CStr(GetFilterSettingValue(ParamType.TIMECONSTANT))
                ' Any nonzero stored AUTOSETTING value checks the box.
                CheckBoxAutoSetting.Checked = (GetFilterSettingValue(ParamType.AUTOSETTING) <> 0)

            Case SettingMode.TORQUENOTCH
                GroupBoxNotchFilterSetting.Visible = True
                LabelTorqueNotchFilterFrequencyUnit.Visible = True
                LabelTorqueNotchFilterWidthRange.Visible = True
                LabelTorqueNotchFilterDepthRange.Visible = True
                ' Form1's m_G3AmpVersionCheck decides which of the two torque-notch frequency
                ' range labels appears.
                If My.Forms.Form1.m_G3AmpVersionCheck Then
                    LabelTorqueNotchFilterFrequencyRange.Visible = True
                Else
                    LabelTorqueNotchFilterFrequencyPastRange.Visible = True
                End If
                TextBoxNotchFilterFrequency.Text = CStr(GetFilterSettingValue(ParamType.FREQUENCY))
                TextBoxNotchFilterWidth.Text = CStr(GetFilterSettingValue(ParamType.WIDTH))
                TextBoxNotchFilterDepth.Text = CStr(GetFilterSettingValue(ParamType.DEPTH))

            ' Uses the same group box and text box as COMMANDSMOOTHING, plus its own range label;
            ' for POS_4TH the value comes from the 81/0 row.
            Case SettingMode.COMMANDSMOOTHING2
                GroupBoxSmoothingFilterSetting.Visible = True
                LabelMovingAverageOrder2Range.Visible = True
                TextBoxMovingAverageOrder.Text = CStr(GetFilterSettingValue(ParamType.MOVINGAVERAGEORDER))

        End Select
    End Sub

    ''' <summary>
    ''' フィルタ選択用パラメタ番号取得
    ''' </summary>
    ''' <param name="sw"></param>
    ''' <param name="MainNo"></param>
    ''' <param name="SubNo"></param>
    ''' <remarks></remarks>
    Public Sub GetSwitchingParamNo(ByVal sw As SwitchingType, ByRef MainNo As UShort, ByRef SubNo As UShort)
        Dim sw2 As SwitchingType

        ' Copies the numbers from the first row for sw; MainNo and SubNo are left untouched when
        ' sw has no row, as with NON.
        For cnt As Integer = 0 To m_FilterSwitchingParamNumbers.GetUpperBound(0)
            sw2 = CInt(m_FilterSwitchingParamNumbers(cnt, 0))
            If sw = sw2 Then
                MainNo = CUShort(m_FilterSwitchingParamNumbers(cnt, 1))
                SubNo = CUShort(m_FilterSwitchingParamNumbers(cnt, 2))
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' フィルタ設定項目のパラメタの構造体を取得する
    ''' </summary>
    ''' <param name="type">設定項目</param>
    ''' <param name="MainNo">メインナンバー  </param>
    ''' <param name="SubNo">サブナンバー</param>
    ''' <remarks></remarks>
    Public Sub GetCurrentTypeParamNo(ByVal type As ParamType, ByRef MainNo As UShort, ByRef SubNo As UShort)

        Dim mode As SettingMode
        Dim sw As SwitchingType
        Dim t As ParamType

        ' Picks the first non-FILTEROFF row that matches the current switch and mode and the given
        ' type; POS_3RD with GAMMANOTCH and GAIN, for example, gives 359/0. With no match the
        ' caller's values stay, and every caller here starts them at 0.
        For cnt As Integer = 0 To m_FilterSettingParamNumbers.GetUpperBound(0)

            If m_FilterSettingParamNumbers(cnt, 1) <> SettingMode.FILTEROFF Then

                sw = CInt(m_FilterSettingParamNumbers(cnt, 0))
                mode = CInt(m_FilterSettingParamNumbers(cnt, 1))
                t = CInt(m_FilterSettingParamNumbers(cnt, 2))

                If FilterModeSetting = mode And FilterTypeSwitting = sw And type = t Then
                    MainNo = CUShort(m_FilterSettingParamNumbers(cnt, 3))
                    SubNo = CUShort(m_FilterSettingParamNumbers(cnt, 4))
                    Exit For
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' フィルタ設定項目の現在の設定値を返す
    ''' </summary>
    ''' <param name="type">設定項目</param>
    ''' <remarks></remarks>
    Public Function GetFilterSettingValue(ByVal type As ParamType) As UShort

        Dim value As UShort = 0
        Dim MainNo As UShort = 0
        Dim SubNo As UShort = 0
        Dim sw As SwitchingType = FilterTypeSwitting
        Dim mode As SettingMode = FilterModeSetting

        '現在のフィルタ設定値番号（メインナンバー、サブナンバー）を取得
        GetCurrentTypeParamNo(type, MainNo, SubNo)

        '現在のフィルタ設定値を読み込む
        For cnt As Integer = 0 To FilterSettingParamsTbl.Length - 1
            ' All five fields are compared because a number pair alone can repeat across modes, as
            ' 74/0 does for both POS_1ST notch modes, and each mode keeps its own stored value.
            ' The result is 0 when no row matches.
            If FilterSettingParamsTbl(cnt).Switting = sw And _
                FilterSettingParamsTbl(cnt).mode = mode And _
                FilterSettingParamsTbl(cnt).type = type And _
                FilterSettingParamsTbl(cnt).MainNo = MainNo And _
                FilterSettingParamsTbl(cnt).SubNo = SubNo Then

                value = CUShort(FilterSettingParamsTbl(cnt).Value)
                Exit For
            End If
        Next

        Return value
    End Function

    ''' <summary>
    ''' フィルタ設定情報を返す
    ''' </summary>
    ''' <param name="type">設定項目</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetFilterSettingParam(ByVal type As ParamType) As FilterSettingParam

        Dim param As FilterSettingParam
        Dim MainNo As UShort
        Dim SubNo As UShort
        Dim sw As SwitchingType
        Dim mode As SettingMode

        ' Placeholder returned when no row matches, with '-' texts and unit '[-]' like the
        ' FILTEROFF rows.
        param = New FilterSettingParam
        param.Value = "-"
        param.modeName = ""
        param.typeName = "-"
        param.unitName = "[-]"
        MainNo = 0
        SubNo = 0

        sw = FilterTypeSwitting
        mode = FilterModeSetting

        '現在のフィルタ設定値番号（メインナンバー、サブナンバー）を取得
        GetCurrentTypeParamNo(type, MainNo, SubNo)

        '現在のフィルタ設定値を読み込む
        For cnt As Integer = 0 To FilterSettingParamsTbl.Length - 1
            If FilterSettingParamsTbl(cnt).Switting = sw And _
                FilterSettingParamsTbl(cnt).mode = mode And _
                FilterSettingParamsTbl(cnt).type = type And _
                FilterSettingParamsTbl(cnt).MainNo = MainNo And _
                FilterSettingParamsTbl(cnt).SubNo = SubNo Then

                ' Structures are copied on assignment, so changing the returned record does not
                ' alter the table.
                param = FilterSettingParamsTbl(cnt)
                Exit For
            End If
        Next

        Return param
    End Function

    ''' <summary>
    ''' フィルタ設定項目の現在の設定値の範囲を返す
    ''' </summary>
    ''' <param name="type">設定項目</param>
    ''' <remarks></remarks>
    Public Sub GetFilterSettingRange(ByVal type As ParamType, ByRef max As UShort, ByRef min As UShort, ByRef def As UShort)

        Dim MainNo As UShort = 0
        Dim SubNo As UShort = 0

        '現在のフィルタ設定値番号（メインナンバー、サブナンバー）を取得
        GetCurrentTypeParamNo(type, MainNo, SubNo)

        '現在のフィルタ設定値を読み込む
        For cnt As Integer = 0 To FilterSettingParamsTbl.Length - 1
            ' Only the number pair is compared, so when two modes share a pair such as 74/0, the
            ' first such row in table order supplies the limits.
            If FilterSettingParamsTbl(cnt).MainNo = MainNo And FilterSettingParamsTbl(cnt).SubNo = SubNo Then
                max = FilterSettingParamsTbl(cnt).max
                min = FilterSettingParamsTbl(cnt).min
                def = FilterSettingParamsTbl(cnt).def
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' フィルタ設定項目の現在の設定値を設定する
    ''' </summary>
    ''' <param name="type">設定項目</param>
    ''' <remarks></remarks>
    Public Sub SetFilterSettingValue(ByVal type As ParamType, ByVal value As UShort, ByVal change As Boolean)
        ' Writes to the same row that GetFilterSettingValue reads for this switch, mode and type;
        ' when no row matches, nothing is written.
        Dim MainNo As UShort = 0
        Dim SubNo As UShort = 0
        Dim sw As SwitchingType = FilterTypeSwitting
        Dim mode As SettingMode = FilterModeSetting

        '現在のフィルタ設定値番号（メインナンバー、サブナンバー）を取得
        GetCurrentTypeParamNo(type, MainNo, SubNo)


        '現在のフィルタ設定値を読み込む
        For cnt As Integer = 0 To FilterSettingParamsTbl.Length - 1
            If FilterSettingParamsTbl(cnt).Switting = sw And _
                FilterSettingParamsTbl(cnt).mode = mode And _
                FilterSettingParamsTbl(cnt).type = type And _
                FilterSettingParamsTbl(cnt).MainNo = MainNo And _
                FilterSettingParamsTbl(cnt).SubNo = SubNo Then

                FilterSettingParamsTbl(cnt).Value = CStr(value)
                FilterSettingParamsTbl(cnt).change = change
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' パラメタ設定画面の設定値を変更する
    ''' </summary>
    ''' <param name="change">設定変更の有無</param>
    ''' <remarks></remarks>
    Private Sub SetSettingParamValue(ByVal change As Boolean)
        ' Each visible box is expected to hold digits within UShort range, which the clamping
        ' check maintains; UShort.Parse throws on empty or non-numeric text.
        Dim value As UShort = 0

        Select Case FilterModeSetting
            Case SettingMode.COMMANDSMOOTHING
                GroupBoxSmoothingFilterSetting.Visible = True
                value = UShort.Parse(TextBoxMovingAverageOrder.Text)
                SetFilterSettingValue(ParamType.MOVINGAVERAGEORDER, value, change)

            Case SettingMode.NOTCH
                value = UShort.Parse(TextBoxNotchFilterFrequency.Text)
                SetFilterSettingValue(ParamType.FREQUENCY, value, change)

                value = UShort.Parse(TextBoxNotchFilterWidth.Text)
                SetFilterSettingValue(ParamType.WIDTH, value, change)

                value = UShort.Parse(TextBoxNotchFilterDepth.Text)
                SetFilterSettingValue(ParamType.DEPTH, value, change)

            Case SettingMode.GAMMANOTCH
                value = UShort.Parse(TextBoxGammaNotchFilterFrequency.Text)
                SetFilterSettingValue(ParamType.FREQUENCY, value, change)

                value = UShort.Parse(TextBoxGammaNotchFilterGain.Text)
                SetFilterSettingValue(ParamType.GAIN, value, change)

                value = UShort.Parse(TextBoxGammaNotchFilterDepth.Text)
                SetFilterSettingValue(ParamType.DEPTH, value, change)

            Case SettingMode.LOWPASS
                value = UShort.Parse(TextBoxTimeConstant.Text)
                SetFilterSettingValue(ParamType.TIMECONSTANT, value, change)
                ' False stores 0 and True stores 1, the switch's two values.
                value = If(CheckBoxAutoSetting.Checked, 1US, 0US)
                SetFilterSettingValue(ParamType.AUTOSETTING, value, change)

            Case SettingMode.TORQUENOTCH
                value = UShort.Parse(TextBoxNotchFilterFrequency.Text)
                SetFilterSettingValue(ParamType.FREQUENCY, value, change)

                value = UShort.Parse(TextBoxNotchFilterWidth.Text)
                SetFilterSettingValue(ParamType.WIDTH, value, change)

                value = UShort.Parse(TextBoxNotchFilterDepth.Text)
                SetFilterSettingValue(ParamType.DEPTH, value, change)

            Case SettingMode.COMMANDSMOOTHING2
                GroupBoxSmoothingFilterSetting.Visible = True
                value = UShort.Parse(TextBoxMovingAverageOrder.Text)
                SetFilterSettingValue(ParamType.MOVINGAVERAGEORDER, value, change)
        End Select

    End Sub

    'フィルタ設定の内容を反映
    Public Sub SetFilterSettingValue(ByVal change As Boolean)

        'フィルタ設定の表示を反映
        If change = True Then
            ' The switch mode is stored before the item values, and both writes use the current
            ' switch and mode properties.
            SetSwitchingParam(change)

            '画面上の
            SetSettingParamValue(change)
        End If
    End Sub

    ''' <summary>
    ''' NON, or any value outside the seven switches, matches no case and changes nothing.
    ''' </summary>
    Public Sub SetWaveMonitorSwitchingValue(ByVal type As SwitchingType, ByVal value As UShort)
        Select Case type
            Case SwitchingType.POS_1ST
                m_WaveMonitorSwitchingValue.Pos1stValue = value
            Case SwitchingType.POS_2ND
                m_WaveMonitorSwitchingValue.Pos2ndValue = value
            Case SwitchingType.POS_3RD
                m_WaveMonitorSwitchingValue.Pos3rdValue = value
            Case SwitchingType.POS_4TH
                m_WaveMonitorSwitchingValue.Pos4thValue = value
            Case SwitchingType.TRQ_1ST
                m_WaveMonitorSwitchingValue.Trq1stValue = value
            Case SwitchingType.TRQ_2ND
                m_WaveMonitorSwitchingValue.Trq2ndValue = value
            Case SwitchingType.TRQ_3RD
                m_WaveMonitorSwitchingValue.Trq3rdValue = value
        End Select
    End Sub

    Public Function GetWaveMonitorSwitchingValue(ByVal type As SwitchingType) As UShort
        ' Stays 0 for NON or any unlisted value.
        Dim value As UShort = 0

        Select Case type
            Case SwitchingType.POS_1ST
                value = m_WaveMonitorSwitchingValue.Pos1stValue
            Case SwitchingType.POS_2ND
                value = m_WaveMonitorSwitchingValue.Pos2ndValue
            Case SwitchingType.POS_3RD
                value = m_WaveMonitorSwitchingValue.Pos3rdValue
            Case SwitchingType.POS_4TH
                value = m_WaveMonitorSwitchingValue.Pos4thValue
            Case SwitchingType.TRQ_1ST
                value = m_WaveMonitorSwitchingValue.Trq1stValue
            Case SwitchingType.TRQ_2ND
                value = m_WaveMonitorSwitchingValue.Trq2ndValue
            Case SwitchingType.TRQ_3RD
                value = m_WaveMonitorSwitchingValue.Trq3rdValue
        End Select

        Return value
    End Function

    Public Sub SetWaveMonitorSettingParam(ByVal textBox As TextBox, ByVal param As FilterSettingParam)
        ' The scan reads each slot's text box up to the match, so those slots must already be
        ' registered through InitializeWaveMonitorSettingParamTbl; a box with no slot leaves the
        ' table unchanged.
        For cnt As UShort = 0 To m_WaveMonitorSettingParamTbl.Length - 1
            If textBox.Handle = m_WaveMonitorSettingParamTbl(cnt).textBox.Handle Then
                m_WaveMonitorSettingParamTbl(cnt).param = param
                Exit For
            End If
        Next
    End Sub

    Public Function GetWaveMonitorSettingParam(ByVal textBox As TextBox) As FilterSettingParam
        Dim param As FilterSettingParam
        ' An empty record is returned when no slot holds this box.
        param = New FilterSettingParam
        For cnt As UShort = 0 To m_WaveMonitorSettingParamTbl.Length - 1
            If textBox.Handle = m_WaveMonitorSettingParamTbl(cnt).textBox.Handle Then
                param = m_WaveMonitorSettingParamTbl(cnt).param
                Exit For
            End If
        Next
        Return param
    End Function

    Public Function GetSettingParamDisable(ByVal sw As SwitchingType) As Boolean
        Dim disable As Boolean = False

        ' Returns the flag of the first record for sw, which in table order is that switch's first
        ' non-FILTEROFF row, such as the COMMANDSMOOTHING row for POS_1ST; the result is False
        ' when sw has no rows.
        For cnt As Integer = 0 To FilterSettingParamsTbl.Length - 1
            If FilterSettingParamsTbl(cnt).Switting = sw Then
                disable = FilterSettingParamsTbl(cnt).disable
                Exit For
            End If
        Next

        GetSettingParamDisable = disable
    End Function

End Class
