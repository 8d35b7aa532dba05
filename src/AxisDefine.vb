''' <summary>
''' Module ParameterPulseTypeData.
''' Initialization and definition file of the pulse type parameters.
''' </summary>
Module ParameterPulseTypeData

    ''' <summary>
    ''' Parameter minimum of HandParameterPulseType.OrgDirection.
    ''' </summary>
    Public Const HandParameterPulseType_OrgDirection_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of HandParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const HandParameterPulseType_OrgSpeed_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of HandParameterPulseType.Language.
    ''' </summary>
    Public Const HandParameterPulseType_Language_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of HandParameterPulseType.OrgShiftPosition.
    ''' </summary>
    Public Const HandParameterPulseType_OrgShiftPosition_Min As Integer = -32768
    ''' <summary>
    ''' Parameter minimum of HandParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const HandParameterPulseType_OrgShiftSpeed_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of HandParameterPulseType.Power.
    ''' </summary>
    Public Const HandParameterPulseType_Power_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of HandParameterPulseType.InputType.
    ''' </summary>
    Public Const HandParameterPulseType_InputType_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of HandParameterPulseType.InputMag.
    ''' </summary>
    Public Const HandParameterPulseType_InputMagnification_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of HandParameterPulseType.Servo.
    ''' </summary>
    Public Const HandParameterPulseType_Servo_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of HandParameterPulseType.InposTime.
    ''' </summary>
    Public Const HandParameterPulseType_InposTime_Min As Integer = 100

    ''' <summary>
    ''' Parameter maximum of HandParameterPulseType.OrgDirection.
    ''' </summary>
    Public Const HandParameterPulseType_OrgDirection_Max As Integer = 1
    ''' <summary>
    ''' Parameter maximum of HandParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const HandParameterPulseType_OrgSpeed_Max As Integer = 15
    ''' <summary>
    ''' Parameter maximum of HandParameterPulseType.Language.
    ''' </summary>
    Public Const HandParameterPulseType_Language_Max As Integer = 1
    ''' <summary>
    ''' Parameter maximum of HandParameterPulseType.OrgShiftPosition.
    ''' </summary>
    Public Const HandParameterPulseType_OrgShiftPosition_Max As Integer = 32767
    ''' <summary>
    ''' Parameter maximum of HandParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const HandParameterPulseType_OrgShiftSpeed_Max As Integer = 15
    ''' <summary>
    ''' Parameter maximum of HandParameterPulseType.Power.
    ''' </summary>
    Public Const HandParameterPulseType_Power_Max As Integer = 10
    ''' <summary>
    ''' Parameter maximum of HandParameterPulseType.InputType.
    ''' </summary>
    Public Const HandParameterPulseType_InputType_Max As Integer = 4
    ''' <summary>
    ''' Parameter maximum of HandParameterPulseType.InputMag.
    ''' </summary>
    Public Const HandParameterPulseType_InputMagnification_Max As Integer = 8
    ''' <summary>
    ''' Parameter maximum of HandParameterPulseType.Servo.
    ''' </summary>
    Public Const HandParameterPulseType_Servo_Max As Integer = 1
    ''' <summary>
    ''' Parameter maximum of HandParameterPulseType.InposTime.
    ''' </summary>
    Public Const HandParameterPulseType_InposTime_Max As Integer = 1999

    ''' <summary>
    ''' Parameter initial value of HandParameterPulseType.OrgDirection.
    ''' </summary>
    Public Const HandParameterPulseType_OrgDirection_Init As Integer = 0
    ''' <summary>
    ''' Parameter initial value of HandParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const HandParameterPulseType_OrgSpeed_Init As Integer = 5
    ''' <summary>
    ''' Parameter initial value of HandParameterPulseType.Language.
    ''' </summary>
    Public Const HandParameterPulseType_Language_Init As Integer = 1
    ''' <summary>
    ''' Parameter initial value of HandParameterPulseType.OrgShiftPosition.
    ''' </summary>
    Public Const HandParameterPulseType_OrgShiftPosition_Init As Integer = 0
    ''' <summary>
    ''' Parameter initial value of HandParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const HandParameterPulseType_OrgShiftSpeed_Init As Integer = 5
    ''' <summary>
    ''' Parameter initial value of HandParameterPulseType.Power.
    ''' </summary>
    Public Const HandParameterPulseType_Power_Init As Integer = 10
    ''' <summary>
    ''' Parameter initial value of HandParameterPulseType.InputType.
    ''' </summary>
    Public Const HandParameterPulseType_InputType_Init As Integer = 1
    ''' <summary>
    ''' Parameter initial value of HandParameterPulseType.InputMag.
    ''' </summary>
    Public Const HandParameterPulseType_InputMagnification_Init As Integer = 1
    ''' <summary>
    ''' Parameter initial value of HandParameterPulseType.Servo.
    ''' </summary>
    Public Const HandParameterPulseType_Servo_Init As Integer = 0
    ''' <summary>
    ''' Parameter initial value of HandParameterPulseType.InposTime.
    ''' </summary>
    Public Const HandParameterPulseType_InposTime_Init As Integer = 1000

    ''' <summary>
    ''' Parameter minimum of SliderParameterPulseType.OrgDirection.
    ''' </summary>
    Public Const SliderParameterPulseType_OrgDirection_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of SliderParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const SliderParameterPulseType_OrgSpeed_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of SliderParameterPulseType.Language.
    ''' </summary>
    Public Const SliderParameterPulseType_Language_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of SliderParameterPulseType.OrgShiftPosition.
    ''' </summary>
    Public Const SliderParameterPulseType_OrgShiftPosition_Min As Integer = -32768
    ''' <summary>
    ''' Parameter minimum of SliderParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const SliderParameterPulseType_OrgShiftSpeed_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of SliderParameterPulseType.Power.
    ''' </summary>
    Public Const SliderParameterPulseType_Power_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of SliderParameterPulseType.InputType.
    ''' </summary>
    Public Const SliderParameterPulseType_InputType_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of SliderParameterPulseType.InputMag.
    ''' </summary>
    Public Const SliderParameterPulseType_InputMagnification_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of SliderParameterPulseType.Servo.
    ''' </summary>
    Public Const SliderParameterPulseType_Servo_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of SliderParameterPulseType.InposTime.
    ''' </summary>
    Public Const SliderParameterPulseType_InposTime_Min As Integer = 100

    ''' <summary>
    ''' Parameter maximum of SliderParameterPulseType.OrgDirection.
    ''' </summary>
    Public Const SliderParameterPulseType_OrgDirection_Max As Integer = 1
    ''' <summary>
    ''' Parameter maximum of SliderParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const SliderParameterPulseType_OrgSpeed_Max As Integer = 15
    ''' <summary>
    ''' Parameter maximum of SliderParameterPulseType.Language.
    ''' </summary>
    Public Const SliderParameterPulseType_Language_Max As Integer = 1
    ''' <summary>
    ''' Parameter maximum of SliderParameterPulseType.OrgShiftPosition.
    ''' </summary>
    Public Const SliderParameterPulseType_OrgShiftPosition_Max As Integer = 32767
    ''' <summary>
    ''' Parameter maximum of SliderParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const SliderParameterPulseType_OrgShiftSpeed_Max As Integer = 15
    ''' <summary>
    ''' Parameter maximum of SliderParameterPulseType.Power.
    ''' </summary>
    Public Const SliderParameterPulseType_Power_Max As Integer = 10
    ''' <summary>
    ''' Parameter maximum of SliderParameterPulseType.InputType.
    ''' </summary>
    Public Const SliderParameterPulseType_InputType_Max As Integer = 4
    ''' <summary>
    ''' Parameter maximum of SliderParameterPulseType.InputMag.
    ''' </summary>
    Public Const SliderParameterPulseType_InputMagnification_Max As Integer = 8
    ''' <summary>
    ''' Parameter maximum of SliderParameterPulseType.Servo.
    ''' </summary>
    Public Const SliderParameterPulseType_Servo_Max As Integer = 1
    ''' <summary>
    ''' Parameter maximum of SliderParameterPulseType.InposTime.
    ''' </summary>
    Public Const SliderParameterPulseType_InposTime_Max As Integer = 1999

    ''' <summary>
    ''' Parameter initial value of SliderParameterPulseType.OrgDirection.
    ''' </summary>
    Public Const SliderParameterPulseType_OrgDirection_Init As Integer = 0
    ''' <summary>
    ''' Parameter initial value of SliderParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const SliderParameterPulseType_OrgSpeed_Init As Integer = 5
    ''' <summary>
    ''' Parameter initial value of SliderParameterPulseType.Language.
    ''' </summary>
    Public Const SliderParameterPulseType_Language_Init As Integer = 1
    ''' <summary>
    ''' Parameter initial value of SliderParameterPulseType.OrgShiftPosition.
    ''' </summary>
    Public Const SliderParameterPulseType_OrgShiftPosition_Init As Integer = 0
    ''' <summary>
    ''' Parameter initial value of SliderParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const SliderParameterPulseType_OrgShiftSpeed_Init As Integer = 5
    ''' <summary>
    ''' Parameter initial value of SliderParameterPulseType.Power.
    ''' </summary>
    Public Const SliderParameterPulseType_Power_Init As Integer = 10
    ''' <summary>
    ''' Parameter initial value of SliderParameterPulseType.InputType.
    ''' </summary>
    Public Const SliderParameterPulseType_InputType_Init As Integer = 1
    ''' <summary>
    ''' Parameter initial value of SliderParameterPulseType.InputMag.
    ''' </summary>
    Public Const SliderParameterPulseType_InputMagnification_Init As Integer = 1
    ''' <summary>
    ''' Parameter initial value of SliderParameterPulseType.Servo.
    ''' </summary>
    Public Const SliderParameterPulseType_Servo_Init As Integer = 0
    ''' <summary>
    ''' Parameter initial value of SliderParameterPulseType.InposTime.
    ''' </summary>
    Public Const SliderParameterPulseType_InposTime_Init As Integer = 1000

    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.Acceration.
    ''' </summary>
    Public Const RotaryParameterPulseType_Acceration_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.OrgDirection.
    ''' </summary>
    Public Const RotaryParameterPulseType_OrgDirection_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_OrgSpeed_Min As Integer = 16777215
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.Language.
    ''' </summary>
    Public Const RotaryParameterPulseType_Language_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.OrgShiftPosition.
    ''' </summary>
    Public Const RotaryParameterPulseType_OrgShiftPosition_Min As Integer = -32768
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_OrgShiftSpeed_Min As Integer = 16777215
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.InputType.
    ''' </summary>
    Public Const RotaryParameterPulseType_InputType_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.InputMag.
    ''' </summary>
    Public Const RotaryParameterPulseType_InputMagnification_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.Servo.
    ''' </summary>
    Public Const RotaryParameterPulseType_Servo_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.InposTime.
    ''' </summary>
    Public Const RotaryParameterPulseType_InposTime_Min As Integer = 100

    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.Acceration.
    ''' </summary>
    Public Const RotaryParameterPulseType_Acceration_Max As Integer = 100
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.OrgDirection.
    ''' </summary>
    Public Const RotaryParameterPulseType_OrgDirection_Max As Integer = 1
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_OrgSpeed_Max As Integer = 16777215
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.Language.
    ''' </summary>
    Public Const RotaryParameterPulseType_Language_Max As Integer = 1
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.OrgShiftPosition.
    ''' </summary>
    Public Const RotaryParameterPulseType_OrgShiftPosition_Max As Integer = 32767
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_OrgShiftSpeed_Max As Integer = 16777215
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.InputType.
    ''' </summary>
    Public Const RotaryParameterPulseType_InputType_Max As Integer = 4
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.InputMag.
    ''' </summary>
    Public Const RotaryParameterPulseType_InputMagnification_Max As Integer = 8
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.Servo.
    ''' </summary>
    Public Const RotaryParameterPulseType_Servo_Max As Integer = 1
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.InposTime.
    ''' </summary>
    Public Const RotaryParameterPulseType_InposTime_Max As Integer = 1999

    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.Acceration.
    ''' </summary>
    Public Const RotaryParameterPulseType_Acceration_Init As Integer = 100
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.OrgDirection.
    ''' </summary>
    Public Const RotaryParameterPulseType_OrgDirection_Init As Integer = 1
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_OrgSpeed_Init As Integer = 16777215
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.Language.
    ''' </summary>
    Public Const RotaryParameterPulseType_Language_Init As Integer = 1
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.OrgShiftPosition.
    ''' </summary>
    Public Const RotaryParameterPulseType_OrgShiftPosition_Init As Integer = 0
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_OrgShiftSpeed_Init As Integer = 16777215
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.InputType.
    ''' </summary>
    Public Const RotaryParameterPulseType_InputType_Init As Integer = 1
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.InputMag.
    ''' </summary>
    Public Const RotaryParameterPulseType_InputMagnification_Init As Integer = 1
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.Servo.
    ''' </summary>
    Public Const RotaryParameterPulseType_Servo_Init As Integer = 0
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.InposTime.
    ''' </summary>
    Public Const RotaryParameterPulseType_InposTime_Init As Integer = 1000

    'add(2018.10.6)
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT1A_OrgSpeed_Min As Integer = 50
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT3A_OrgSpeed_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT5A_OrgSpeed_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT10A_OrgSpeed_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT20A_OrgSpeed_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT40A_OrgSpeed_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT60A_OrgSpeed_Min As Integer = 1

    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT1A_OrgSpeed_Max As Integer = 50
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT3A_OrgSpeed_Max As Integer = 50
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT5A_OrgSpeed_Max As Integer = 50
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT10A_OrgSpeed_Max As Integer = 50
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT20A_OrgSpeed_Max As Integer = 50
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT40A_OrgSpeed_Max As Integer = 50
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT60A_OrgSpeed_Max As Integer = 50

    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT1A_OrgSpeed_Init As Integer = 50
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT3A_OrgSpeed_Init As Integer = 10
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT5A_OrgSpeed_Init As Integer = 10
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT10A_OrgSpeed_Init As Integer = 10
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT20A_OrgSpeed_Init As Integer = 10
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT40A_OrgSpeed_Init As Integer = 10
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.OrgSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT60A_OrgSpeed_Init As Integer = 10

    ''' <summary>
    ''' Parameter minimum of RotaryParameterHRT.OrgSpeed.
    ''' </summary>
    Public RotaryParameterPulseType_OrgSpeed_No_Min As Integer
    ''' <summary>
    ''' Parameter maximum of RotaryParameterHRT.OrgSpeed.
    ''' </summary>
    Public RotaryParameterPulseType_OrgSpeed_No_Max As Integer

    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT1A_OrgShiftSpeed_Min As Integer = 50
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT3A_OrgShiftSpeed_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT5A_OrgShiftSpeed_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT10A_OrgShiftSpeed_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT20A_OrgShiftSpeed_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT40A_OrgShiftSpeed_Min As Integer = 1
    ''' <summary>
    ''' Parameter minimum of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT60A_OrgShiftSpeed_Min As Integer = 1

    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT1A_OrgShiftSpeed_Max As Integer = 100
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT3A_OrgShiftSpeed_Max As Integer = 100
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT5A_OrgShiftSpeed_Max As Integer = 100
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT10A_OrgShiftSpeed_Max As Integer = 100
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT20A_OrgShiftSpeed_Max As Integer = 100
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT40A_OrgShiftSpeed_Max As Integer = 100
    ''' <summary>
    ''' Parameter maximum of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT60A_OrgShiftSpeed_Max As Integer = 100

    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT1A_OrgShiftSpeed_Init As Integer = 50
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT3A_OrgShiftSpeed_Init As Integer = 10
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT5A_OrgShiftSpeed_Init As Integer = 10
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT10A_OrgShiftSpeed_Init As Integer = 10
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT20A_OrgShiftSpeed_Init As Integer = 10
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT40A_OrgShiftSpeed_Init As Integer = 10
    ''' <summary>
    ''' Parameter initial value of RotaryParameterPulseType.OrgShiftSpeed.
    ''' </summary>
    Public Const RotaryParameterPulseType_EWHRT60A_OrgShiftSpeed_Init As Integer = 10

    ''' <summary>
    ''' Parameter minimum of RotaryParameterHRT.OrgShiftSpeed.
    ''' </summary>
    Public RotaryParameterPulseType_OrgShiftSpeed_No_Min As Integer
    ''' <summary>
    ''' Parameter maximum of RotaryParameterHRT.OrgShiftSpeed.
    ''' </summary>
    Public RotaryParameterPulseType_OrgShiftSpeed_No_Max As Integer
End Module

''' <summary>
''' Module ZoneData.
''' Initialization and definition file of ZoneData.
''' </summary>
Module ZoneData

    ''' <summary>
    ''' Parameter minimum of HandZone.Minus.
    ''' </summary>
    Public Const HandZone_EWHA12A_Minus_Min As Integer = -700
    ''' <summary>
    ''' Parameter minimum of HandZone.Minus.
    ''' </summary>
    Public Const HandZone_EWHA24A_Minus_Min As Integer = -1000
    ''' <summary>
    ''' Parameter minimum of HandZone.Minus.
    ''' </summary>
    Public Const HandZone_EWHA36A_Minus_Min As Integer = -1000
    ''' <summary>
    ''' Parameter minimum of HandZone.Minus.
    ''' </summary>
    Public Const HandZone_EWHA6H_Minus_Min As Integer = -700
    ''' <summary>
    ''' Parameter minimum of HandZone.Minus.
    ''' </summary>
    Public Const HandZone_EWHA12H_Minus_Min As Integer = -1100
    ''' <summary>
    ''' Parameter minimum of HandZone.Minus.
    ''' </summary>
    Public Const HandZone_EWHA24H_Minus_Min As Integer = -1300
    ''' <summary>
    ''' Parameter minimum of HandZone.Minus.
    ''' </summary>
    Public Const HandZone_EWHA36H_Minus_Min As Integer = -1300

    ''' <summary>
    ''' Parameter maximum of HandZone.Minus.
    ''' </summary>
    Public Const HandZone_EWHA12A_Minus_Max As Integer = 0
    ''' <summary>
    ''' Parameter maximum of HandZone.Minus.
    ''' </summary>
    Public Const HandZone_EWHA24A_Minus_Max As Integer = 0
    ''' <summary>
    ''' Parameter maximum of HandZone.Minus.
    ''' </summary>
    Public Const HandZone_EWHA36A_Minus_Max As Integer = 0
    ''' <summary>
    ''' Parameter maximum of HandZone.Minus.
    ''' </summary>
    Public Const HandZone_EWHA6H_Minus_Max As Integer = 0
    ''' <summary>
    ''' Parameter maximum of HandZone.Minus.
    ''' </summary>
    Public Const HandZone_EWHA12H_Minus_Max As Integer = 0
    ''' <summary>
    ''' Parameter maximum of HandZone.Minus.
    ''' </summary>
    Public Const HandZone_EWHA24H_Minus_Max As Integer = 0
    ''' <summary>
    ''' Parameter maximum of HandZone.Minus.
    ''' </summary>
    Public Const HandZone_EWHA36H_Minus_Max As Integer = 0

    ''' <summary>
    ''' Parameter minimum of HandZone.Plus.
    ''' </summary>
    Public Const HandZone_EWHA12A_Plus_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of HandZone.Plus.
    ''' </summary>
    Public Const HandZone_EWHA24A_Plus_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of HandZone.Plus.
    ''' </summary>
    Public Const HandZone_EWHA36A_Plus_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of HandZone.Plus.
    ''' </summary>
    Public Const HandZone_EWHA6H_Plus_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of HandZone.Plus.
    ''' </summary>
    Public Const HandZone_EWHA12H_Plus_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of HandZone.Plus.
    ''' </summary>
    Public Const HandZone_EWHA24H_Plus_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of HandZone.Plus.
    ''' </summary>
    Public Const HandZone_EWHA36H_Plus_Min As Integer = 0

    ''' <summary>
    ''' Parameter maximum of HandZone.Plus.
    ''' </summary>
    Public Const HandZone_EWHA12A_Plus_Max As Integer = 700
    ''' <summary>
    ''' Parameter maximum of HandZone.Plus.
    ''' </summary>
    Public Const HandZone_EWHA24A_Plus_Max As Integer = 1000
    ''' <summary>
    ''' Parameter maximum of HandZone.Plus.
    ''' </summary>
    Public Const HandZone_EWHA36A_Plus_Max As Integer = 1000
    ''' <summary>
    ''' Parameter maximum of HandZone.Plus.
    ''' </summary>
    Public Const HandZone_EWHA6H_Plus_Max As Integer = 700
    ''' <summary>
    ''' Parameter maximum of HandZone.Plus.
    ''' </summary>
    Public Const HandZone_EWHA12H_Plus_Max As Integer = 1100
    ''' <summary>
    ''' Parameter maximum of HandZone.Plus.
    ''' </summary>
    Public Const HandZone_EWHA24H_Plus_Max As Integer = 1300
    ''' <summary>
    ''' Parameter maximum of HandZone.Plus.
    ''' </summary>
    Public Const HandZone_EWHA36H_Plus_Max As Integer = 1300

    ''' <summary>
    ''' Parameter minimum of SliderZone.Minus.
    ''' </summary>
    Public Const SliderZone_EWM5SA20_Minus_Min As Integer = -2000
    ''' <summary>
    ''' Parameter minimum of SliderZone.Minus.
    ''' </summary>
    Public Const SliderZone_EWM5SA40_Minus_Min As Integer = -4000
    ''' <summary>
    ''' Parameter minimum of SliderZone.Minus.
    ''' </summary>
    Public Const SliderZone_EWM5HA20_Minus_Min As Integer = -2000
    ''' <summary>
    ''' Parameter minimum of SliderZone.Minus.
    ''' </summary>
    Public Const SliderZone_EWM5HA40_Minus_Min As Integer = -4000

    ''' <summary>
    ''' Parameter maximum of SliderZone.Minus.
    ''' </summary>
    Public Const SliderZone_EWM5SA20_Minus_Max As Integer = 0
    ''' <summary>
    ''' Parameter maximum of SliderZone.Minus.
    ''' </summary>
    Public Const SliderZone_EWM5SA40_Minus_Max As Integer = 0
    ''' <summary>
    ''' Parameter maximum of SliderZone.Minus.
    ''' </summary>
    Public Const SliderZone_EWM5HA20_Minus_Max As Integer = 0
    ''' <summary>
    ''' Parameter maximum of SliderZone.Minus.
    ''' </summary>
    Public Const SliderZone_EWM5HA40_Minus_Max As Integer = 0

    ''' <summary>
    ''' Parameter minimum of SliderZone.Plus.
    ''' </summary>
    Public Const SliderZone_EWM5SA20_Plus_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of SliderZone.Plus.
    ''' </summary>
    Public Const SliderZone_EWM5SA40_Plus_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of SliderZone.Plus.
    ''' </summary>
    Public Const SliderZone_EWM5HA20_Plus_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of SliderZone.Plus.
    ''' </summary>
    Public Const SliderZone_EWM5HA40_Plus_Min As Integer = 0

    ''' <summary>
    ''' Parameter maximum of SliderZone.Plus.
    ''' </summary>
    Public Const SliderZone_EWM5SA20_Plus_Max As Integer = 2000
    ''' <summary>
    ''' Parameter maximum of SliderZone.Plus.
    ''' </summary>
    Public Const SliderZone_EWM5SA40_Plus_Max As Integer = 4000
    ''' <summary>
    ''' Parameter maximum of SliderZone.Plus.
    ''' </summary>
    Public Const SliderZone_EWM5HA20_Plus_Max As Integer = 2000
    ''' <summary>
    ''' Parameter maximum of SliderZone.Plus.
    ''' </summary>
    Public Const SliderZone_EWM5HA40_Plus_Max As Integer = 4000

    ''' <summary>
    ''' Parameter minimum of RotaryZone.
    ''' </summary>
    Public Const RotaryZone_EWHRT1A_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of RotaryZone.
    ''' </summary>
    Public Const RotaryZone_EWHRT3A_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of RotaryZone.
    ''' </summary>
    Public Const RotaryZone_EWHRT5A_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of RotaryZone.
    ''' </summary>
    Public Const RotaryZone_EWHRT10A_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of RotaryZone.
    ''' </summary>
    Public Const RotaryZone_EWHRT20A_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of RotaryZone.
    ''' </summary>
    Public Const RotaryZone_EWHRT40A_Min As Integer = 0
    ''' <summary>
    ''' Parameter minimum of RotaryZone.
    ''' </summary>
    Public Const RotaryZone_EWHRT60A_Min As Integer = 0

    ''' <summary>
    ''' Parameter maximum of RotaryZone.
    ''' </summary>
    Public Const RotaryZone_EWHRT1A_Max As Integer = 360
    ''' <summary>
    ''' Parameter maximum of RotaryZone.
    ''' </summary>
    Public Const RotaryZone_EWHRT3A_Max As Integer = 360
    ''' <summary>
    ''' Parameter maximum of RotaryZone.
    ''' </summary>
    Public Const RotaryZone_EWHRT5A_Max As Integer = 360
    ''' <summary>
    ''' Parameter maximum of RotaryZone.
    ''' </summary>
    Public Const RotaryZone_EWHRT10A_Max As Integer = 360
    ''' <summary>
    ''' Parameter maximum of RotaryZone.
    ''' </summary>
    Public Const RotaryZone_EWHRT20A_Max As Integer = 360
    ''' <summary>
    ''' Parameter maximum of RotaryZone.
    ''' </summary>
    Public Const RotaryZone_EWHRT40A_Max As Integer = 360
    ''' <summary>
    ''' Parameter maximum of RotaryZone.
    ''' </summary>
    Public Const RotaryZone_EWHRT60A_Max As Integer = 360

End Module
