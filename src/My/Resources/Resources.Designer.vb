Namespace My.Resources
    
    '''<summary>
    '''  キー (既定の名前) に一致するローカライズされた文字列を検索する強く型指定されたリソース クラスです。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  この強く型指定されたリソース クラスで使用されているキャッシュされた ResourceManager インスタンスを返します。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("BelteTix.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  すべてについて、現在のスレッドの CurrentUICulture プロパティをオーバーライドします
        '''  現在のスレッドの CurrentUICulture プロパティをオーバーライドします。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property both_turn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("both_turn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DESC_AUTOTUNING() As String
            Get
                Return ResourceManager.GetString("DESC_AUTOTUNING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DESC_TESTDRIVE() As String
            Get
                Return ResourceManager.GetString("DESC_TESTDRIVE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DESC_VERSION1() As String
            Get
                Return ResourceManager.GetString("DESC_VERSION1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DESC_VERSION2() As String
            Get
                Return ResourceManager.GetString("DESC_VERSION2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Filter_HighFrequencyGainWidthVariableNotch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Filter_HighFrequencyGainWidthVariableNotch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Filter_LowPass() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Filter_LowPass", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Filter_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Filter_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Filter_PositionCommandSmoothing() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Filter_PositionCommandSmoothing", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Filter_WidthVariableNotch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Filter_WidthVariableNotch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property left() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("left", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property left_turn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("left_turn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_AutoTuningModeHelp() As String
            Get
                Return ResourceManager.GetString("MSG_AutoTuningModeHelp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_AutoTuningModeItem() As String
            Get
                Return ResourceManager.GetString("MSG_AutoTuningModeItem", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_CanNot_DeleteList() As String
            Get
                Return ResourceManager.GetString("MSG_CanNot_DeleteList", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ChannelGet_FAILED_Enum() As String
            Get
                Return ResourceManager.GetString("MSG_ChannelGet_FAILED_Enum", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ChannelSet_FAILED_Enum() As String
            Get
                Return ResourceManager.GetString("MSG_ChannelSet_FAILED_Enum", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ChannelVerify_FAILED_Enum() As String
            Get
                Return ResourceManager.GetString("MSG_ChannelVerify_FAILED_Enum", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ChannnelSet_INSTRUCTION() As String
            Get
                Return ResourceManager.GetString("MSG_ChannnelSet_INSTRUCTION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ChengeCommunicationMode() As String
            Get
                Return ResourceManager.GetString("MSG_ChengeCommunicationMode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ClearEncErrorStatus_CONFIRMATION() As String
            Get
                Return ResourceManager.GetString("MSG_ClearEncErrorStatus_CONFIRMATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ClearEncMultiTurnData_CONFIRMATION() As String
            Get
                Return ResourceManager.GetString("MSG_ClearEncMultiTurnData_CONFIRMATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ClearEncoder_CONFIRMATION() As String
            Get
                Return ResourceManager.GetString("MSG_ClearEncoder_CONFIRMATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ClearEncoder_SUCCESS() As String
            Get
                Return ResourceManager.GetString("MSG_ClearEncoder_SUCCESS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ClosingCommunicationMode_DISCONNECTCOM() As String
            Get
                Return ResourceManager.GetString("MSG_ClosingCommunicationMode_DISCONNECTCOM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ClosingCommunicationMode_HANSMOTOR() As String
            Get
                Return ResourceManager.GetString("MSG_ClosingCommunicationMode_HANSMOTOR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ClosingCommunicationMode_S_TUNE() As String
            Get
                Return ResourceManager.GetString("MSG_ClosingCommunicationMode_S_TUNE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ClosingCommunicationMode_ServoOFF() As String
            Get
                Return ResourceManager.GetString("MSG_ClosingCommunicationMode_ServoOFF", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ClosingCommunicationMode_ServoON_DISCONNECTCOM() As String
            Get
                Return ResourceManager.GetString("MSG_ClosingCommunicationMode_ServoON_DISCONNECTCOM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ClosingCommunicationMode_ServoON_HANSMOTOR() As String
            Get
                Return ResourceManager.GetString("MSG_ClosingCommunicationMode_ServoON_HANSMOTOR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ClosingCommunicationMode_ServoON_S_TUNE() As String
            Get
                Return ResourceManager.GetString("MSG_ClosingCommunicationMode_ServoON_S_TUNE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_COMMAND_DENIED() As String
            Get
                Return ResourceManager.GetString("MSG_COMMAND_DENIED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_COMMAND_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_COMMAND_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_COMMAND_FINISHED() As String
            Get
                Return ResourceManager.GetString("MSG_COMMAND_FINISHED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_COMMAND_STARTED() As String
            Get
                Return ResourceManager.GetString("MSG_COMMAND_STARTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_CommandModeParameter_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_CommandModeParameter_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ComResultInvalidState() As String
            Get
                Return ResourceManager.GetString("MSG_ComResultInvalidState", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_Confirm_ReadyAdjustIndividualGain() As String
            Get
                Return ResourceManager.GetString("MSG_Confirm_ReadyAdjustIndividualGain", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_Confirm_ReadyControlLevelSetup() As String
            Get
                Return ResourceManager.GetString("MSG_Confirm_ReadyControlLevelSetup", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_Confirm_ReadyControlLevelSetupValidated() As String
            Get
                Return ResourceManager.GetString("MSG_Confirm_ReadyControlLevelSetupValidated", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_Confirm_ReadyFineTuningSetting() As String
            Get
                Return ResourceManager.GetString("MSG_Confirm_ReadyFineTuningSetting", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_Confirm_Repower() As String
            Get
                Return ResourceManager.GetString("MSG_Confirm_Repower", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_Confirm_WriteParameter() As String
            Get
                Return ResourceManager.GetString("MSG_Confirm_WriteParameter", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_Confirmation() As String
            Get
                Return ResourceManager.GetString("MSG_Confirmation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_Connection_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_Connection_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ContinuousEdit_CONFIRMATION() As String
            Get
                Return ResourceManager.GetString("MSG_ContinuousEdit_CONFIRMATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ControlGainSetPosHelp() As String
            Get
                Return ResourceManager.GetString("MSG_ControlGainSetPosHelp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ControlLevelPosHelp() As String
            Get
                Return ResourceManager.GetString("MSG_ControlLevelPosHelp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ControlModeHelp() As String
            Get
                Return ResourceManager.GetString("MSG_ControlModeHelp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ControlModeParameter_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_ControlModeParameter_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_DirectValueModeParameter_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_DirectValueModeParameter_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_DISAGREE() As String
            Get
                Return ResourceManager.GetString("MSG_DISAGREE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_DriverInfo_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_DriverInfo_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_DriverInfo_SUCCESS() As String
            Get
                Return ResourceManager.GetString("MSG_DriverInfo_SUCCESS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_FileVersion_ERROR() As String
            Get
                Return ResourceManager.GetString("MSG_FileVersion_ERROR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_GetBufferData_CONFIRMATION() As String
            Get
                Return ResourceManager.GetString("MSG_GetBufferData_CONFIRMATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_GetBufferData_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_GetBufferData_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_Gocho_ERROR() As String
            Get
                Return ResourceManager.GetString("MSG_Gocho_ERROR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_InitNVMemory_CONFIRMATION() As String
            Get
                Return ResourceManager.GetString("MSG_InitNVMemory_CONFIRMATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_InitNVMemory_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_InitNVMemory_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_InitNVMemory_FINIDHED() As String
            Get
                Return ResourceManager.GetString("MSG_InitNVMemory_FINIDHED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_IOSetting_Confirmation_1() As String
            Get
                Return ResourceManager.GetString("MSG_IOSetting_Confirmation_1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_IOSetting_Confirmation_2() As String
            Get
                Return ResourceManager.GetString("MSG_IOSetting_Confirmation_2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_MainCircuitPower_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_MainCircuitPower_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_OperationCommModeParameter_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_OperationCommModeParameter_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_OperationUSBModeParameter_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_OperationUSBModeParameter_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_Overwrite_CONFIRMATION() As String
            Get
                Return ResourceManager.GetString("MSG_Overwrite_CONFIRMATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ParamComp_NoDifference() As String
            Get
                Return ResourceManager.GetString("MSG_ParamComp_NoDifference", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ParamContFileLoad_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_ParamContFileLoad_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ParameterRange_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_ParameterRange_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ParamFileLoad_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_ParamFileLoad_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ParamFileLoad_FINISHED() As String
            Get
                Return ResourceManager.GetString("MSG_ParamFileLoad_FINISHED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ParamFileSave_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_ParamFileSave_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ParamFileSave_SUCCESS() As String
            Get
                Return ResourceManager.GetString("MSG_ParamFileSave_SUCCESS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ParamRAMGet_FAILED_Enum() As String
            Get
                Return ResourceManager.GetString("MSG_ParamRAMGet_FAILED_Enum", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ParamRAMGet_FINISHED() As String
            Get
                Return ResourceManager.GetString("MSG_ParamRAMGet_FINISHED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ParamRAMGet_STAERTED() As String
            Get
                Return ResourceManager.GetString("MSG_ParamRAMGet_STAERTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ParamRAMSet_FAILED_Enum() As String
            Get
                Return ResourceManager.GetString("MSG_ParamRAMSet_FAILED_Enum", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ParamRead_Failed() As String
            Get
                Return ResourceManager.GetString("MSG_ParamRead_Failed", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ParamValueChange() As String
            Get
                Return ResourceManager.GetString("MSG_ParamValueChange", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_PointTableModeParameter_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_PointTableModeParameter_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_PortClose_SUCCESS() As String
            Get
                Return ResourceManager.GetString("MSG_PortClose_SUCCESS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_PortOpen_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_PortOpen_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_PortOpen_SUCCESS() As String
            Get
                Return ResourceManager.GetString("MSG_PortOpen_SUCCESS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_PortOperation_NotAddr() As String
            Get
                Return ResourceManager.GetString("MSG_PortOperation_NotAddr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_PortOperation_NotNo() As String
            Get
                Return ResourceManager.GetString("MSG_PortOperation_NotNo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_PortOperation_NotTarget() As String
            Get
                Return ResourceManager.GetString("MSG_PortOperation_NotTarget", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_PositionCommandFilter_Invalid() As String
            Get
                Return ResourceManager.GetString("MSG_PositionCommandFilter_Invalid", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_Read_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_Read_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_RealTimeAutoTuningHelp() As String
            Get
                Return ResourceManager.GetString("MSG_RealTimeAutoTuningHelp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_RecordingStop_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_RecordingStop_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_SamplingTimes_OutOfRange() As String
            Get
                Return ResourceManager.GetString("MSG_SamplingTimes_OutOfRange", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_SelectionEncoderSystemHelp() As String
            Get
                Return ResourceManager.GetString("MSG_SelectionEncoderSystemHelp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_SelectionPostionCommandFilter1Help() As String
            Get
                Return ResourceManager.GetString("MSG_SelectionPostionCommandFilter1Help", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ServoStatus_OFF() As String
            Get
                Return ResourceManager.GetString("MSG_ServoStatus_OFF", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ServoStatus_ON() As String
            Get
                Return ResourceManager.GetString("MSG_ServoStatus_ON", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_SetCond_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_SetCond_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_Stop_Quicktuning() As String
            Get
                Return ResourceManager.GetString("MSG_Stop_Quicktuning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_SUCCESS_IO_SETTING() As String
            Get
                Return ResourceManager.GetString("MSG_SUCCESS_IO_SETTING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_TorqueCommanFilter1NotchFreqencyHelp() As String
            Get
                Return ResourceManager.GetString("MSG_TorqueCommanFilter1NotchFreqencyHelp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_TriggerWaiting_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_TriggerWaiting_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_Warning_GettingBufferData() As String
            Get
                Return ResourceManager.GetString("MSG_Warning_GettingBufferData", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_Write_FAILED() As String
            Get
                Return ResourceManager.GetString("MSG_Write_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_Write_FINISHED() As String
            Get
                Return ResourceManager.GetString("MSG_Write_FINISHED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_Write_STARTED() As String
            Get
                Return ResourceManager.GetString("MSG_Write_STARTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PAUSE_PNG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PAUSE_PNG", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property right() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("right", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property right_turn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("right_turn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property s_tune() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("s_tune", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        Friend ReadOnly Property S_TUNE_LOGO() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_TUNE_LOGO", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BelnevioLogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BelnevioLogo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property START_PNG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("START_PNG", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property STOP_PNG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("STOP_PNG", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_ADD_PORTLIST() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_ADD_PORTLIST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_ALARM_CLEAR() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_ALARM_CLEAR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_ALARM_GET() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_ALARM_GET", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_AMMANOTCHFILTER_1ST() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_AMMANOTCHFILTER_1ST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_AUTOTUNE_START() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_AUTOTUNE_START", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_AUTOTUNE_STOP() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_AUTOTUNE_STOP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_AUTOVARMON() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_AUTOVARMON", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_CHANGECONTROLLEVEL() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_CHANGECONTROLLEVEL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_CLEARENCROTATION() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_CLEARENCROTATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_CLEARENCSTATUS() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_CLEARENCSTATUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_COMPAREMODE() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_COMPAREMODE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_COMPAREWAVEDATA() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_COMPAREWAVEDATA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_CONNECTCOM() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_CONNECTCOM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_DEL_PORTLIST() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_DEL_PORTLIST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_DISCONNECTCOM() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_DISCONNECTCOM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_EDITMODE() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_EDITMODE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_ERASENVRAM() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_ERASENVRAM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_EXECCOMPARE() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_EXECCOMPARE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_GAMMANOTCHFILTER_2ND() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_GAMMANOTCHFILTER_2ND", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_GAMMANOTCHFILTER_3RD() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_GAMMANOTCHFILTER_3RD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_GETCOM() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_GETCOM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_GETCONTROLLEVEL() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_GETCONTROLLEVEL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_GETENCERRSTATUS() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_GETENCERRSTATUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_GETINERTIARATIO() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_GETINERTIARATIO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_GETSIMPLETUNINGPARAM() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_GETSIMPLETUNINGPARAM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_GETTUNINGPARAM() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_GETTUNINGPARAM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_GOAUTOTUNING() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_GOAUTOTUNING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_GOFINETUNING() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_GOFINETUNING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_GOPOSITIONCOMMANDFILTERADJUSTMENT() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_GOPOSITIONCOMMANDFILTERADJUSTMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_GOSIMPLETUNING() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_GOSIMPLETUNING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_GOTORQUECOMMANDFILTERADJUSTMENT() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_GOTORQUECOMMANDFILTERADJUSTMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_GOWAVEMONITOR() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_GOWAVEMONITOR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_GRAPH_BACK() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_GRAPH_BACK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_GRAPH_FIT() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_GRAPH_FIT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_GRAPH_FIT2() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_GRAPH_FIT2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_GRAPH_RESET() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_GRAPH_RESET", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_GRAPH_ZOOMDOWN() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_GRAPH_ZOOMDOWN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_GRAPH_ZOOMUP() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_GRAPH_ZOOMUP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_HOMERETURN_START() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_HOMERETURN_START", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_HOMERETURN_STOP() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_HOMERETURN_STOP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_IOSETTING_PARAMTOFLASH() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_IOSETTING_PARAMTOFLASH", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_IOSETTINGPARAM_READ() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_IOSETTINGPARAM_READ", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_IOSETTINGPARAM_SAVE() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_IOSETTINGPARAM_SAVE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_JOG_LEFT() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_JOG_LEFT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_JOG_RIGHT() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_JOG_RIGHT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_LOWPASSFILTER() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_LOWPASSFILTER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_MANUALVARMON() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_MANUALVARMON", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_MOTOR_CCW() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_MOTOR_CCW", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_MOTOR_CW() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_MOTOR_CW", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_ORQUENOTCHFILTER_1ST() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_ORQUENOTCHFILTER_1ST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_PARAMFROMFILE() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_PARAMFROMFILE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_PARAMFROMRAM() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_PARAMFROMRAM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_PARAMTOFILE() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_PARAMTOFILE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_PARAMTOFLASH() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_PARAMTOFLASH", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_PARAMTORAM() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_PARAMTORAM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_POSITIONCOMMANDFILTER_EXECFFT() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_POSITIONCOMMANDFILTER_EXECFFT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_POSITIONCOMMANDFILTER_GOWAVEMONITOR() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_POSITIONCOMMANDFILTER_GOWAVEMONITOR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_POSITIONCOMMANDSMOOTHINGFILTER_1ST() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_POSITIONCOMMANDSMOOTHINGFILTER_1ST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_POSITIONCOMMANDSMOOTHINGFILTER_2ND() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_POSITIONCOMMANDSMOOTHINGFILTER_2ND", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_POSITIONFILTER_OFF_1ST() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_POSITIONFILTER_OFF_1ST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_POSITIONFILTER_PARAM_GET() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_POSITIONFILTER_PARAM_GET", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_POSITIONFILTER_PARAM_SET() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_POSITIONFILTER_PARAM_SET", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_POSITIONFILTEROFF_2ND() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_POSITIONFILTEROFF_2ND", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_POSITIONFILTEROFF_3RD() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_POSITIONFILTEROFF_3RD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_POSITIONFILTEROFF_4TH() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_POSITIONFILTEROFF_4TH", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_POSITIONNOTCHFILTER_1ST() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_POSITIONNOTCHFILTER_1ST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_POSITIONNOTCHFILTER_2ND() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_POSITIONNOTCHFILTER_2ND", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_POSITIONNOTCHFILTER_3RD() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_POSITIONNOTCHFILTER_3RD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_RESUMEMONITOR() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_RESUMEMONITOR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_SAVEVARMONLOG() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_SAVEVARMONLOG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_SAVEWAVEDATA() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_SAVEWAVEDATA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_SERVO_OFF() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_SERVO_OFF", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_SERVO_ON() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_SERVO_ON", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_SETCONTROLLEVEL() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_SETCONTROLLEVEL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_SETINERTIARATIO() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_SETINERTIARATIO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_SETSIMPLETUNINGGAIN() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_SETSIMPLETUNINGGAIN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_SETSIMPLETUNINGINERTIA() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_SETSIMPLETUNINGINERTIA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_SETTUNINGPARAM() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_SETTUNINGPARAM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_STARTAUTOTUNING() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_STARTAUTOTUNING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_STARTRECORDING() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_STARTRECORDING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_STOPAUTOTUNING() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_STOPAUTOTUNING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_STOPMONITOR() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_STOPMONITOR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_STOPSAMPLING() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_STOPSAMPLING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TABLE_COMP_ALL() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TABLE_COMP_ALL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TABLE_COMP_ALL_END() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TABLE_COMP_ALL_END", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TABLE_COMP_SINGLE() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TABLE_COMP_SINGLE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TABLE_COMP_SINGLE_END() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TABLE_COMP_SINGLE_END", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TABLE_CURRENTPOSITION() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TABLE_CURRENTPOSITION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TABLE_PARAMFROMFILE() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TABLE_PARAMFROMFILE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TABLE_PARAMFROMRAM() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TABLE_PARAMFROMRAM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TABLE_PARAMTOFILE() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TABLE_PARAMTOFILE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TABLE_PARAMTOFLASH() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TABLE_PARAMTOFLASH", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TABLE_PARAMTORAM() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TABLE_PARAMTORAM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TABLE_PAUSE() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TABLE_PAUSE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TABLE_START() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TABLE_START", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TABLE_STOP() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TABLE_STOP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TEST_PAUSE() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TEST_PAUSE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TEST_START() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TEST_START", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TESTE_STOP() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TESTE_STOP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TORQUECOMMANDFILTER_EXECFFT() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TORQUECOMMANDFILTER_EXECFFT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TORQUECOMMANDFILTERGO_WAVEMONITOR() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TORQUECOMMANDFILTERGO_WAVEMONITOR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TORQUEFILTER_PARAM_GET() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TORQUEFILTER_PARAM_GET", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TORQUEFILTER_PARAM_SET() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TORQUEFILTER_PARAM_SET", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TORQUEFILTEROFF_1ST() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TORQUEFILTEROFF_1ST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TORQUEFILTEROFF_2ND() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TORQUEFILTEROFF_2ND", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TORQUEFILTEROFF_3RD() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TORQUEFILTEROFF_3RD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TORQUENOTCHFILTER_2ND() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TORQUENOTCHFILTER_2ND", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TURN_LEFT() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TURN_LEFT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TURN_RIGHT() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TURN_RIGHT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TURN_STOP() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TURN_STOP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_TURN_SWING() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_TURN_SWING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_WAVESAMPLING() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_WAVESAMPLING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_WRITEFINETUNINGPARAM() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_WRITEFINETUNINGPARAM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_WRITEINERTIARATIO() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_WRITEINERTIARATIO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_WRITESIMPLETUNINGPARAM() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_WRITESIMPLETUNINGPARAM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIPS_BTN_WRITETUNINGPARAM() As String
            Get
                Return ResourceManager.GetString("TIPS_BTN_WRITETUNINGPARAM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_Abnormal() As String
            Get
                Return ResourceManager.GetString("WORD_Abnormal", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_ABORT() As String
            Get
                Return ResourceManager.GetString("WORD_ABORT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_Absolute() As String
            Get
                Return ResourceManager.GetString("WORD_Absolute", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_AlarmReturn_ClearEncoder() As String
            Get
                Return ResourceManager.GetString("WORD_AlarmReturn_ClearEncoder", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_AlarmReturn_Restart() As String
            Get
                Return ResourceManager.GetString("WORD_AlarmReturn_Restart", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_Category0() As String
            Get
                Return ResourceManager.GetString("WORD_Category0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_Category1() As String
            Get
                Return ResourceManager.GetString("WORD_Category1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_Category2() As String
            Get
                Return ResourceManager.GetString("WORD_Category2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_Category3() As String
            Get
                Return ResourceManager.GetString("WORD_Category3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_CCW() As String
            Get
                Return ResourceManager.GetString("WORD_CCW", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_CCWFromCW() As String
            Get
                Return ResourceManager.GetString("WORD_CCWFromCW", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_ChannelNumber() As String
            Get
                Return ResourceManager.GetString("WORD_ChannelNumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_ChannelSet() As String
            Get
                Return ResourceManager.GetString("WORD_ChannelSet", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_ChannnelVerify() As String
            Get
                Return ResourceManager.GetString("WORD_ChannnelVerify", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_ComError() As String
            Get
                Return ResourceManager.GetString("WORD_ComError", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_ConditionSetting() As String
            Get
                Return ResourceManager.GetString("WORD_ConditionSetting", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_CONTENTNAME_OCZ() As String
            Get
                Return ResourceManager.GetString("WORD_CONTENTNAME_OCZ", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_Continuously() As String
            Get
                Return ResourceManager.GetString("WORD_Continuously", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_CONTROLLEVEL_DISENABLE() As String
            Get
                Return ResourceManager.GetString("WORD_CONTROLLEVEL_DISENABLE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_CONTROLLEVEL_ENABLE() As String
            Get
                Return ResourceManager.GetString("WORD_CONTROLLEVEL_ENABLE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_CW() As String
            Get
                Return ResourceManager.GetString("WORD_CW", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_CWFromCCW() As String
            Get
                Return ResourceManager.GetString("WORD_CWFromCCW", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_DEPTH() As String
            Get
                Return ResourceManager.GetString("WORD_DEPTH", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_DEPTH_UNIT() As String
            Get
                Return ResourceManager.GetString("WORD_DEPTH_UNIT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_DuringOperation() As String
            Get
                Return ResourceManager.GetString("WORD_DuringOperation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_EditValue() As String
            Get
                Return ResourceManager.GetString("WORD_EditValue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_EEPROMValue() As String
            Get
                Return ResourceManager.GetString("WORD_EEPROMValue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_Error() As String
            Get
                Return ResourceManager.GetString("WORD_Error", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_Exist() As String
            Get
                Return ResourceManager.GetString("WORD_Exist", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_FileValue() As String
            Get
                Return ResourceManager.GetString("WORD_FileValue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_FILTER_OFF() As String
            Get
                Return ResourceManager.GetString("WORD_FILTER_OFF", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_FirstGain_Renge1() As String
            Get
                Return ResourceManager.GetString("WORD_FirstGain_Renge1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_FirstGain_Renge2() As String
            Get
                Return ResourceManager.GetString("WORD_FirstGain_Renge2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_FREQUENCY() As String
            Get
                Return ResourceManager.GetString("WORD_FREQUENCY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_FREQUENCY_UNIT() As String
            Get
                Return ResourceManager.GetString("WORD_FREQUENCY_UNIT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_GAIN() As String
            Get
                Return ResourceManager.GetString("WORD_GAIN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_GAIN_UNIT() As String
            Get
                Return ResourceManager.GetString("WORD_GAIN_UNIT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_GAMMA_NOTCH_FILTER() As String
            Get
                Return ResourceManager.GetString("WORD_GAMMA_NOTCH_FILTER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_GettingBufferData() As String
            Get
                Return ResourceManager.GetString("WORD_GettingBufferData", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_HorizontalLine() As String
            Get
                Return ResourceManager.GetString("WORD_HorizontalLine", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_Incremental() As String
            Get
                Return ResourceManager.GetString("WORD_Incremental", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_Infomation() As String
            Get
                Return ResourceManager.GetString("WORD_Infomation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_IO_OCZ() As String
            Get
                Return ResourceManager.GetString("WORD_IO_OCZ", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_LabeTuningOperateDesc1_Other() As String
            Get
                Return ResourceManager.GetString("WORD_LabeTuningOperateDesc1_Other", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_LabeTuningOperateDesc1_Position() As String
            Get
                Return ResourceManager.GetString("WORD_LabeTuningOperateDesc1_Position", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_LabeTuningOperateDesc15_Other() As String
            Get
                Return ResourceManager.GetString("WORD_LabeTuningOperateDesc15_Other", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_LabeTuningOperateDesc15_Position() As String
            Get
                Return ResourceManager.GetString("WORD_LabeTuningOperateDesc15_Position", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_LabeTuningOperateDesc2_Other() As String
            Get
                Return ResourceManager.GetString("WORD_LabeTuningOperateDesc2_Other", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_LabeTuningOperateDesc2_Position() As String
            Get
                Return ResourceManager.GetString("WORD_LabeTuningOperateDesc2_Position", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_LoadWaveData() As String
            Get
                Return ResourceManager.GetString("WORD_LoadWaveData", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_LOW_PASS_FILTER() As String
            Get
                Return ResourceManager.GetString("WORD_LOW_PASS_FILTER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_MOVING_AVERAGE_ORDER() As String
            Get
                Return ResourceManager.GetString("WORD_MOVING_AVERAGE_ORDER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_MOVING_AVERAGE_ORDER_UNIT() As String
            Get
                Return ResourceManager.GetString("WORD_MOVING_AVERAGE_ORDER_UNIT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_NEGATIVE() As String
            Get
                Return ResourceManager.GetString("WORD_NEGATIVE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_Normal() As String
            Get
                Return ResourceManager.GetString("WORD_Normal", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_NormalFinish() As String
            Get
                Return ResourceManager.GetString("WORD_NormalFinish", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_NOTCH_FILTER() As String
            Get
                Return ResourceManager.GetString("WORD_NOTCH_FILTER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_NotExist() As String
            Get
                Return ResourceManager.GetString("WORD_NotExist", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_Offline() As String
            Get
                Return ResourceManager.GetString("WORD_Offline", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_Online() As String
            Get
                Return ResourceManager.GetString("WORD_Online", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_Parameter() As String
            Get
                Return ResourceManager.GetString("WORD_Parameter", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_POSITION_COMMAND_FREQUENCY_UNIT() As String
            Get
                Return ResourceManager.GetString("WORD_POSITION_COMMAND_FREQUENCY_UNIT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_POSITION_INTERNALGENERATION() As String
            Get
                Return ResourceManager.GetString("WORD_POSITION_INTERNALGENERATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_POSITION_PULSE() As String
            Get
                Return ResourceManager.GetString("WORD_POSITION_PULSE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_POSITIVE() As String
            Get
                Return ResourceManager.GetString("WORD_POSITIVE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_PRESET_USER() As String
            Get
                Return ResourceManager.GetString("WORD_PRESET_USER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_PRESET_USER_FILE() As String
            Get
                Return ResourceManager.GetString("WORD_PRESET_USER_FILE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_ReadFailed() As String
            Get
                Return ResourceManager.GetString("WORD_ReadFailed", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_RecordingDown() As String
            Get
                Return ResourceManager.GetString("WORD_RecordingDown", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_RecordingRunning() As String
            Get
                Return ResourceManager.GetString("WORD_RecordingRunning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_RecordingStopForce() As String
            Get
                Return ResourceManager.GetString("WORD_RecordingStopForce", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_RePowerPWR_False() As String
            Get
                Return ResourceManager.GetString("WORD_RePowerPWR_False", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_RePowerPWR_True() As String
            Get
                Return ResourceManager.GetString("WORD_RePowerPWR_True", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_SaveFailed() As String
            Get
                Return ResourceManager.GetString("WORD_SaveFailed", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_SaveIOFile() As String
            Get
                Return ResourceManager.GetString("WORD_SaveIOFile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_SaveParameterFile() As String
            Get
                Return ResourceManager.GetString("WORD_SaveParameterFile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_SavePointTableFile() As String
            Get
                Return ResourceManager.GetString("WORD_SavePointTableFile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_SaveStateVariableLogFile() As String
            Get
                Return ResourceManager.GetString("WORD_SaveStateVariableLogFile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_SaveWaveData() As String
            Get
                Return ResourceManager.GetString("WORD_SaveWaveData", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_SelectionIOFile() As String
            Get
                Return ResourceManager.GetString("WORD_SelectionIOFile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_SelectionParameterFile() As String
            Get
                Return ResourceManager.GetString("WORD_SelectionParameterFile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_SelectionParameterFileToBeCompared() As String
            Get
                Return ResourceManager.GetString("WORD_SelectionParameterFileToBeCompared", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_SelectionPointTableFile() As String
            Get
                Return ResourceManager.GetString("WORD_SelectionPointTableFile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_SelectionWaveformFile() As String
            Get
                Return ResourceManager.GetString("WORD_SelectionWaveformFile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_SelectionWaveformFileName() As String
            Get
                Return ResourceManager.GetString("WORD_SelectionWaveformFileName", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_ServoAmplifierValue() As String
            Get
                Return ResourceManager.GetString("WORD_ServoAmplifierValue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_Single() As String
            Get
                Return ResourceManager.GetString("WORD_Single", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_SMOOTHING_FILTER() As String
            Get
                Return ResourceManager.GetString("WORD_SMOOTHING_FILTER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_SPEED_ANALOG() As String
            Get
                Return ResourceManager.GetString("WORD_SPEED_ANALOG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_SPEED_INTERNALGENERATION() As String
            Get
                Return ResourceManager.GetString("WORD_SPEED_INTERNALGENERATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_Stopped() As String
            Get
                Return ResourceManager.GetString("WORD_Stopped", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_StripStatusLabel4_AutoAdjust() As String
            Get
                Return ResourceManager.GetString("WORD_StripStatusLabel4_AutoAdjust", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_StripStatusLabel4_AutoTuning() As String
            Get
                Return ResourceManager.GetString("WORD_StripStatusLabel4_AutoTuning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_StripStatusLabel4_QuickTuning() As String
            Get
                Return ResourceManager.GetString("WORD_StripStatusLabel4_QuickTuning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_TabPage19_Other() As String
            Get
                Return ResourceManager.GetString("WORD_TabPage19_Other", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_TabPage19_Position() As String
            Get
                Return ResourceManager.GetString("WORD_TabPage19_Position", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_TIME_CONSTANT() As String
            Get
                Return ResourceManager.GetString("WORD_TIME_CONSTANT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_TIME_CONSTANT_UNIT() As String
            Get
                Return ResourceManager.GetString("WORD_TIME_CONSTANT_UNIT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_TORQUE_ANALOG() As String
            Get
                Return ResourceManager.GetString("WORD_TORQUE_ANALOG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_TrigerCondition_Falling() As String
            Get
                Return ResourceManager.GetString("WORD_TrigerCondition_Falling", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_TrigerCondition_Forcing() As String
            Get
                Return ResourceManager.GetString("WORD_TrigerCondition_Forcing", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_TrigerCondition_Raising() As String
            Get
                Return ResourceManager.GetString("WORD_TrigerCondition_Raising", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_TrigerSource_PSCI_COMMAND_SPEED() As String
            Get
                Return ResourceManager.GetString("WORD_TrigerSource_PSCI_COMMAND_SPEED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_TrigerSource_VCL_SPEED_COMMAND() As String
            Get
                Return ResourceManager.GetString("WORD_TrigerSource_VCL_SPEED_COMMAND", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_TriggerWaiting() As String
            Get
                Return ResourceManager.GetString("WORD_TriggerWaiting", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_TuningMode_Gainset() As String
            Get
                Return ResourceManager.GetString("WORD_TuningMode_Gainset", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_TuningMode_Manual() As String
            Get
                Return ResourceManager.GetString("WORD_TuningMode_Manual", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_Value1() As String
            Get
                Return ResourceManager.GetString("WORD_Value1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_Value2() As String
            Get
                Return ResourceManager.GetString("WORD_Value2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_Warning() As String
            Get
                Return ResourceManager.GetString("WORD_Warning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_WIDTH() As String
            Get
                Return ResourceManager.GetString("WORD_WIDTH", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORD_WIDTH_UNIT() As String
            Get
                Return ResourceManager.GetString("WORD_WIDTH_UNIT", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
