''' <summary>
''' Supplies the display text for actuator parameters. Each parameter of the hand, slider and rotary
''' families has three strings, one each for point mode and pulse mode: an allowed range, a unit and
''' a short English explanation. Constants follow the pattern Family_Parameter_Mode_Kind, so a
''' parameter's range, unit and explanation share one name stem. The point-mode sets are larger than
''' the pulse-mode sets, and the rotary family has its own stems such as load inertia and stroke.
''' All members are String constants, so their text is fixed at compile time.
''' </summary>
Module PointTypeGridData

#Region "Hand"
    'PointType
    Public Const Hand_ActuatorType_PointType_Range As String = " - "
    ''' <summary>
    ''' A range of " - " is used for every parameter in this set that has no enumerated codes; only
    ''' coded parameters spell their choices out.
    ''' </summary>
    Public Const Hand_LimitPlus_PointType_Range As String = " - "
    Public Const Hand_LimitMinus_PointType_Range As String = " - "
    Public Const Hand_Acceration_PointType_Range As String = " - "
    ''' <summary>
    ''' Enumerated ranges pair each code with its meaning: for the hand, 0 returns to origin on the
    ''' open side and 1 on the close side.
    ''' </summary>
    Public Const Hand_OrgDirection_PointType_Range As String = "0:Open, 1:Close"
    Public Const Hand_PushSpeed_PointType_Range As String = " - "
    Public Const Hand_LowSpeedDistance_PointType_Range As String = " - "
    Public Const Hand_LimitWidth_PointType_Range As String = " - "
    Public Const Hand_OrgSpeed_PointType_Range As String = " - "
    ''' <summary>
    ''' This set writes the language codes as "0 = English, 1 = Japanese", but the hand pulse set
    ''' writes "0:English, 1:Japanese", so text comparisons must not assume one separator style.
    ''' </summary>
    Public Const Hand_Language_PointType_Range As String = "0 = English, 1 = Japanese"
    Public Const Hand_TeachSpeed_PointType_Range As String = " - "
    Public Const Hand_TeachActUnit_PointType_Range As String = " - "
    Public Const Hand_TeachPower_PointType_Range As String = " - "
    Public Const Hand_MaxSpeed_PointType_Range As String = " - "
    Public Const Hand_SamplePositionMax_PointType_Range As String = " - "
    Public Const Hand_SamplePositionMin_PointType_Range As String = " - "
    ''' <summary>
    ''' The size detecting function is a two-state setting, with 0 for invalid and 1 for valid.
    ''' </summary>
    Public Const Hand_SizeFunction_PointType_Range As String = "0 = Invalid, 1 = Valid"
    Public Const Hand_OrgShiftPosition_PointType_Range As String = " - "
    Public Const Hand_OrgShiftSpeed_PointType_Range As String = " - "

    ''' <summary>
    ''' An empty unit marks values that are a type or a code rather than a measured quantity:
    ''' actuator type, origin direction, language and size function.
    ''' </summary>
    Public Const Hand_ActuatorType_PointType_Unit As String = ""
    ''' <summary>
    ''' A unit of "(*0.01mm)" means the value counts hundredths of a millimetre, so a soft limit of
    ''' 1250 reads as 12.50 mm.
    ''' </summary>
    Public Const Hand_LimitPlus_PointType_Unit As String = "(*0.01mm)"
    Public Const Hand_LimitMinus_PointType_Unit As String = "(*0.01mm)"
    Public Const Hand_Acceration_PointType_Unit As String = "(%)"
    Public Const Hand_OrgDirection_PointType_Unit As String = ""
    ''' <summary>
    ''' Speeds use plain mm/s while distances use 0.01 mm steps, so a push speed of 10 means 10
    ''' mm/s, but a low-speed distance of 10 means 0.10 mm.
    ''' </summary>
    Public Const Hand_PushSpeed_PointType_Unit As String = "(mm/s)"
    Public Const Hand_LowSpeedDistance_PointType_Unit As String = "(*0.01mm)"
    Public Const Hand_LimitWidth_PointType_Unit As String = "(*0.01mm)"
    Public Const Hand_OrgSpeed_PointType_Unit As String = "(mm/s)"
    Public Const Hand_Language_PointType_Unit As String = ""
    Public Const Hand_TeachSpeed_PointType_Unit As String = "(mm/s)"
    Public Const Hand_TeachActUnit_PointType_Unit As String = "(*0.01mm)"
    ''' <summary>
    ''' Teach force is given as a level, not as a physical unit, the same as the pulse-mode power
    ''' setting.
    ''' </summary>
    Public Const Hand_TeachPower_PointType_Unit As String = "(level)"
    Public Const Hand_MaxSpeed_PointType_Unit As String = "(%)"
    Public Const Hand_SamplePositionMax_PointType_Unit As String = "(*0.01mm)"
    Public Const Hand_SamplePositionMin_PointType_Unit As String = "(*0.01mm)"
    Public Const Hand_SizeFunction_PointType_Unit As String = ""
    Public Const Hand_OrgShiftPosition_PointType_Unit As String = "(*0.01mm)"
    Public Const Hand_OrgShiftSpeed_PointType_Unit As String = "(mm/s)"

    Public Const Hand_ActuatorType_PointType_Explanation As String = "Actuator type"
    Public Const Hand_LimitPlus_PointType_Explanation As String = "(+) Soft limit"
    Public Const Hand_LimitMinus_PointType_Explanation As String = "(-) Soft limit"
    Public Const Hand_Acceration_PointType_Explanation As String = "Acceleration"
    Public Const Hand_OrgDirection_PointType_Explanation As String = "Org return direction"
    ''' <summary>
    ''' Hand wording speaks of gripping where the matching slider constants speak of pushing; the
    ''' parameter stems are otherwise the same.
    ''' </summary>
    Public Const Hand_PushSpeed_PointType_Explanation As String = "Gripping speed"
    Public Const Hand_LowSpeedDistance_PointType_Explanation As String = "Low-speed move distance"
    Public Const Hand_LimitWidth_PointType_Explanation As String = "Limit width"
    Public Const Hand_OrgSpeed_PointType_Explanation As String = "Org return speed"
    Public Const Hand_Language_PointType_Explanation As String = "English Japanese switching"
    Public Const Hand_TeachSpeed_PointType_Explanation As String = "Teach movement speed"
    Public Const Hand_TeachActUnit_PointType_Explanation As String = "Teach movement unit"
    Public Const Hand_TeachPower_PointType_Explanation As String = "Teach movement gripping force"
    Public Const Hand_MaxSpeed_PointType_Explanation As String = "Max speed"
    ''' <summary>
    ''' Both sample positions use the 0.01 mm unit, so a pair of 500 and 300 spans 5.00 mm down to
    ''' 3.00 mm.
    ''' </summary>
    Public Const Hand_SamplePositionMax_PointType_Explanation As String = "Max sample gripping position"
    Public Const Hand_SamplePositionMin_PointType_Explanation As String = "Min sample gripping position"
    Public Const Hand_SizeFunction_PointType_Explanation As String = "Size detecting function"
    ''' <summary>
    ''' Origin shift pairs a position in 0.01 mm with a speed in mm/s.
    ''' </summary>
    Public Const Hand_OrgShiftPosition_PointType_Explanation As String = "Origin point shift"
    Public Const Hand_OrgShiftSpeed_PointType_Explanation As String = "Origin point shift speed"

    'Slider
    Public Const Slider_ActuatorType_PointType_Range As String = " - "
    ''' <summary>
    ''' The slider point set repeats the hand's nineteen parameter stems in the same order, so each
    ''' hand constant has a slider counterpart.
    ''' </summary>
    Public Const Slider_LimitPlus_PointType_Range As String = " - "
    Public Const Slider_LimitMinus_PointType_Range As String = " - "
    Public Const Slider_Acceration_PointType_Range As String = " - "
    ''' <summary>
    ''' For the slider, origin direction codes are relative to the cable: 0 for the cable side and 1
    ''' for the opposite side.
    ''' </summary>
    Public Const Slider_OrgDirection_PointType_Range As String = "0 = Cable side, 1 = Opposite cable side"
    Public Const Slider_PushSpeed_PointType_Range As String = " - "
    Public Const Slider_LowSpeedDistance_PointType_Range As String = " - "
    Public Const Slider_LimitWidth_PointType_Range As String = " - "
    Public Const Slider_OrgSpeed_PointType_Range As String = " - "
    Public Const Slider_Language_PointType_Range As String = "0 = English, 1 = Japanese"
    Public Const Slider_TeachSpeed_PointType_Range As String = " - "
    Public Const Slider_TeachActUnit_PointType_Range As String = " - "
    Public Const Slider_TeachPower_PointType_Range As String = " - "
    Public Const Slider_MaxSpeed_PointType_Range As String = " - "
    Public Const Slider_SamplePositionMax_PointType_Range As String = " - "
    Public Const Slider_SamplePositionMin_PointType_Range As String = " - "
    Public Const Slider_SizeFunction_PointType_Range As String = "0 = Invalid, 1 = Valid"
    Public Const Slider_OrgShiftPosition_PointType_Range As String = " - "
    Public Const Slider_OrgShiftSpeed_PointType_Range As String = " - "

    ''' <summary>
    ''' Slider units match the hand units stem for stem; only some explanations differ.
    ''' </summary>
    Public Const Slider_ActuatorType_PointType_Unit As String = ""
    Public Const Slider_LimitPlus_PointType_Unit As String = "(*0.01mm)"
    Public Const Slider_LimitMinus_PointType_Unit As String = "(*0.01mm)"
    Public Const Slider_Acceration_PointType_Unit As String = "(%)"
    Public Const Slider_OrgDirection_PointType_Unit As String = ""
    Public Const Slider_PushSpeed_PointType_Unit As String = "(mm/s)"
    Public Const Slider_LowSpeedDistance_PointType_Unit As String = "(*0.01mm)"
    Public Const Slider_LimitWidth_PointType_Unit As String = "(*0.01mm)"
    Public Const Slider_OrgSpeed_PointType_Unit As String = "(mm/s)"
    Public Const Slider_Language_PointType_Unit As String = ""
    Public Const Slider_TeachSpeed_PointType_Unit As String = "(mm/s)"
    Public Const Slider_TeachActUnit_PointType_Unit As String = "(*0.01mm)"
    Public Const Slider_TeachPower_PointType_Unit As String = "(level)"
    Public Const Slider_MaxSpeed_PointType_Unit As String = "(%)"
    Public Const Slider_SamplePositionMax_PointType_Unit As String = "(*0.01mm)"
    Public Const Slider_SamplePositionMin_PointType_Unit As String = "(*0.01mm)"
    Public Const Slider_SizeFunction_PointType_Unit As String = ""
    Public Const Slider_OrgShiftPosition_PointType_Unit As String = "(*0.01mm)"
    Public Const Slider_OrgShiftSpeed_PointType_Unit As String = "(mm/s)"

    Public Const Slider_ActuatorType_PointType_Explanation As String = "Actuator type"
    Public Const Slider_LimitPlus_PointType_Explanation As String = "(+) Soft limit"
    Public Const Slider_LimitMinus_PointType_Explanation As String = "(-) Soft limit"
    Public Const Slider_Acceration_PointType_Explanation As String = "Acceleration"
    Public Const Slider_OrgDirection_PointType_Explanation As String = "Org return direction"
    Public Const Slider_PushSpeed_PointType_Explanation As String = "Pushing speed"
    Public Const Slider_LowSpeedDistance_PointType_Explanation As String = "Low-speed move distance"
    Public Const Slider_LimitWidth_PointType_Explanation As String = "Limit width"
    Public Const Slider_OrgSpeed_PointType_Explanation As String = "Org return speed"
    Public Const Slider_Language_PointType_Explanation As String = "English Japanese switching"
    Public Const Slider_TeachSpeed_PointType_Explanation As String = "Teach movement speed"
    Public Const Slider_TeachActUnit_PointType_Explanation As String = "Teach movement unit"
    Public Const Slider_TeachPower_PointType_Explanation As String = "Teach movement pushing force"
    Public Const Slider_MaxSpeed_PointType_Explanation As String = "Max speed"
    ''' <summary>
    ''' Sample positions are called pushing points for the slider but gripping positions for the
    ''' hand.
    ''' </summary>
    Public Const Slider_SamplePositionMax_PointType_Explanation As String = "Max sample pushing point"
    Public Const Slider_SamplePositionMin_PointType_Explanation As String = "Min sample pushing point"
    Public Const Slider_SizeFunction_PointType_Explanation As String = "Size detecting function"
    Public Const Slider_OrgShiftPosition_PointType_Explanation As String = "Origin point shift"
    Public Const Slider_OrgShiftSpeed_PointType_Explanation As String = "Origin point shift speed"

    'Rotary
    Public Const Rotary_ActuatorType_PointType_Range As String = " - "
    ''' <summary>
    ''' The rotary point set has fourteen stems. It drops the push speed, low-speed distance, limit
    ''' width, teach power, sample position and size function entries of the linear families, and
    ''' adds Inertia and Distance.
    ''' </summary>
    Public Const Rotary_LimitPlus_PointType_Range As String = " - "
    Public Const Rotary_LimitMinus_PointType_Range As String = " - "
    Public Const Rotary_Inertia_PointType_Range As String = " - "
    Public Const Rotary_Acceration_PointType_Range As String = " - "
    ''' <summary>
    ''' Rotary direction codes are 0 for clockwise and 1 for counterclockwise; this string uses two
    ''' spaces and no comma, while the rotary pulse set writes "0:CW, 1:CCW".
    ''' </summary>
    Public Const Rotary_OrgDirection_PointType_Range As String = "0:CW  1:CCW"
    Public Const Rotary_OrgSpeed_PointType_Range As String = " - "
    Public Const Rotary_Distance_PointType_Range As String = " - "
    Public Const Rotary_Language_PointType_Range As String = "0 = English, 1 = Japanese"
    Public Const Rotary_TeachSpeed_PointType_Range As String = " - "
    Public Const Rotary_TeachActUnit_PointType_Range As String = " - "
    Public Const Rotary_MaxSpeed_PointType_Range As String = " - "
    Public Const Rotary_OrgShiftPosition_PointType_Range As String = " - "
    Public Const Rotary_OrgShiftSpeed_PointType_Range As String = " - "

    Public Const Rotary_ActuatorType_PointType_Unit As String = ""
    ''' <summary>
    ''' Rotary positions count hundredths of a degree, so a soft limit of 9000 reads as 90.00 deg.
    ''' </summary>
    Public Const Rotary_LimitPlus_PointType_Unit As String = "(*0.01deg)"
    Public Const Rotary_LimitMinus_PointType_Unit As String = "(*0.01deg)"
    ''' <summary>
    ''' The generic inertia unit holds the marker text "TypeDifferent" instead of a unit; the real
    ''' unit varies by model and is given by the per-model inertia constants below.
    ''' </summary>
    Public Const Rotary_Inertia_PointType_Unit As String = "TypeDifferent"
    Public Const Rotary_Acceration_PointType_Unit As String = "(%)"
    Public Const Rotary_OrgDirection_PointType_Unit As String = ""
    ''' <summary>
    ''' Rotary speeds use 0.01 rps steps, so a value of 150 reads as 1.50 revolutions per second.
    ''' </summary>
    Public Const Rotary_OrgSpeed_PointType_Unit As String = "(*0.01rps)"
    ''' <summary>
    ''' Distance, explained as the stroke, is an angle in 0.01 deg; for example, 18000 means 180.00
    ''' deg.
    ''' </summary>
    Public Const Rotary_Distance_PointType_Unit As String = "(*0.01deg)"
    Public Const Rotary_Language_PointType_Unit As String = ""
    Public Const Rotary_TeachSpeed_PointType_Unit As String = "(*0.01rps)"
    Public Const Rotary_TeachActUnit_PointType_Unit As String = "(*0.01deg)"
    ''' <summary>
    ''' Max speed stays a percentage, even though its explanation calls it max angular velocity.
    ''' </summary>
    Public Const Rotary_MaxSpeed_PointType_Unit As String = "(%)"
    Public Const Rotary_OrgShiftPosition_PointType_Unit As String = "(*0.01deg)"
    Public Const Rotary_OrgShiftSpeed_PointType_Unit As String = "(*0.01rps)"

    '慣性の単位
    Public Const Rotary_Inertia_EWHRT1A_PointType_Unit As String = "(10^-6kgm2)"
    ''' <summary>
    ''' EWHRT1A through EWHRT20A use 10^-6 kgm2, while EWHRT40A and EWHRT60A use 10^-3 kgm2, so the
    ''' same number 5 means a load a thousand times larger on the 40A and 60A models.
    ''' </summary>
    Public Const Rotary_Inertia_EWHRT3A_PointType_Unit As String = "(10^-6kgm2)"
    Public Const Rotary_Inertia_EWHRT5A_PointType_Unit As String = "(10^-6kgm2)"
    Public Const Rotary_Inertia_EWHRT10A_PointType_Unit As String = "(10^-6kgm2)"
    Public Const Rotary_Inertia_EWHRT20A_PointType_Unit As String = "(10^-6kgm2)"
    Public Const Rotary_Inertia_EWHRT40A_PointType_Unit As String = "(10^-3kgm2)"
    Public Const Rotary_Inertia_EWHRT60A_PointType_Unit As String = "(10^-3kgm2)"

    Public Const Rotary_ActuatorType_PointType_Explanation As String = "Actuator type"
    Public Const Rotary_LimitPlus_PointType_Explanation As String = "(+) Soft limit"
    Public Const Rotary_LimitMinus_PointType_Explanation As String = "(-) Soft limit"
    Public Const Rotary_Inertia_PointType_Explanation As String = "Load inertia"
    ''' <summary>
    ''' Rotary acceleration is explained as angular acceleration but keeps the percent unit of the
    ''' linear families.
    ''' </summary>
    Public Const Rotary_Acceration_PointType_Explanation As String = "Angular acceleration"
    Public Const Rotary_OrgDirection_PointType_Explanation As String = "Org return direction"
    Public Const Rotary_OrgSpeed_PointType_Explanation As String = "Org return speed"
    Public Const Rotary_Distance_PointType_Explanation As String = "Stroke"
    Public Const Rotary_Language_PointType_Explanation As String = "English Japanese switching"
    Public Const Rotary_TeachSpeed_PointType_Explanation As String = "Teach movement speed"
    Public Const Rotary_TeachActUnit_PointType_Explanation As String = "Teach movement unit"
    Public Const Rotary_MaxSpeed_PointType_Explanation As String = "Max angular velocity"
    Public Const Rotary_OrgShiftPosition_PointType_Explanation As String = "Origin point shift"
    Public Const Rotary_OrgShiftSpeed_PointType_Explanation As String = "Origin point shift speed"

#End Region

#Region "Hand"
    'PulseType
    Public Const Hand_ActuatorType_PulseType_Range As String = " - "
    ''' <summary>
    ''' Each pulse-mode set keeps the type, origin direction and speed, language and origin shift
    ''' entries of point mode, and adds pulse-train input settings, servo method and INPOS time.
    ''' </summary>
    Public Const Hand_OrgDirection_PulseType_Range As String = "0:Open, 1:Close"
    Public Const Hand_OrgSpeed_PulseType_Range As String = " - "
    Public Const Hand_Language_PulseType_Range As String = "0:English, 1:Japanese"
    Public Const Hand_OrgShiftPosition_PulseType_Range As String = " - "
    Public Const Hand_OrgShiftSpeed_PulseType_Range As String = " - "


    ''' <summary>
    ''' Power is the pulse-mode force setting for the hand and slider, measured as a level; the
    ''' rotary pulse set has no Power entry.
    ''' </summary>
    Public Const Hand_Power_PulseType_Range As String = " - "
    ''' <summary>
    ''' Input type and input magnification are chosen by number, as their "(No.)" units show, and
    ''' their ranges list no codes.
    ''' </summary>
    Public Const Hand_InputType_PulseType_Range As String = " - "
    Public Const Hand_InputMagnification_PulseType_Range As String = " - "

    ''' <summary>
    ''' Servo uses 0 for use and 1 for not use, so 0 is the case where the servo method is in use.
    ''' </summary>
    Public Const Hand_Servo_PulseType_Range As String = "0:Use, 1:Not use"
    Public Const Hand_InposTime_PulseType_Range As String = " - "

    Public Const Hand_ActuatorType_PulseType_Unit As String = ""
    Public Const Hand_OrgDirection_PulseType_Unit As String = ""
    ''' <summary>
    ''' The hand's origin speed keeps the same mm/s unit in pulse mode as in point mode.
    ''' </summary>
    Public Const Hand_OrgSpeed_PulseType_Unit As String = "(mm/s)"
    Public Const Hand_Language_PulseType_Unit As String = ""
    Public Const Hand_OrgShiftPosition_PulseType_Unit As String = "(*0.01mm)"
    Public Const Hand_OrgShiftSpeed_PulseType_Unit As String = "(mm/s)"

    Public Const Hand_Power_PulseType_Unit As String = "(level)"
    Public Const Hand_InputType_PulseType_Unit As String = "(No.)"
    Public Const Hand_InputMagnification_PulseType_Unit As String = "(No.)"

    Public Const Hand_Servo_PulseType_Unit As String = ""
    ''' <summary>
    ''' INPOS time counts 50 us steps, so a value of 20 reads as 1000 us, that is 1 ms.
    ''' </summary>
    Public Const Hand_InposTime_PulseType_Unit As String = "(*50us)"

    Public Const Hand_ActuatorType_PulseType_Explanation As String = "Actuator type"
    Public Const Hand_OrgDirection_PulseType_Explanation As String = "Org return direction"
    Public Const Hand_OrgSpeed_PulseType_Explanation As String = "Org return speed"
    Public Const Hand_Language_PulseType_Explanation As String = "English Japanese switching"
    Public Const Hand_OrgShiftPosition_PulseType_Explanation As String = "Origin point shift"
    Public Const Hand_OrgShiftSpeed_PulseType_Explanation As String = "Origin point shift speed"

    ''' <summary>
    ''' The hand's pulse-mode force is explained as gripping force, and the slider's as pushing
    ''' force.
    ''' </summary>
    Public Const Hand_Power_PulseType_Explanation As String = "Gripping force"
    Public Const Hand_InputType_PulseType_Explanation As String = "Pulse train input mode change"
    Public Const Hand_InputMagnification_PulseType_Explanation As String = "Up-scaling function of pulse train"

    Public Const Hand_Servo_PulseType_Explanation As String = "Motor servo method"
    Public Const Hand_InposTime_PulseType_Explanation As String = "INPOS response time"

    'Slider
    Public Const Slider_ActuatorType_PulseType_Range As String = " - "
    ''' <summary>
    ''' The slider's pulse direction codes repeat the point-mode text exactly.
    ''' </summary>
    Public Const Slider_OrgDirection_PulseType_Range As String = "0 = Cable side, 1 = Opposite cable side"
    Public Const Slider_OrgSpeed_PulseType_Range As String = " - "
    ''' <summary>
    ''' The slider pulse set writes language codes with " = " separators, unlike the hand pulse
    ''' set's colons.
    ''' </summary>
    Public Const Slider_Language_PulseType_Range As String = "0 = English, 1 = Japanese"
    Public Const Slider_OrgShiftPosition_PulseType_Range As String = " - "
    Public Const Slider_OrgShiftSpeed_PulseType_Range As String = " - "


    Public Const Slider_Power_PulseType_Range As String = " - "
    Public Const Slider_InputType_PulseType_Range As String = " - "
    Public Const Slider_InputMagnification_PulseType_Range As String = " - "

    ''' <summary>
    ''' The servo codes read the same in all three pulse sets.
    ''' </summary>
    Public Const Slider_Servo_PulseType_Range As String = "0:Use, 1:Not use"
    Public Const Slider_InposTime_PulseType_Range As String = " - "

    Public Const Slider_ActuatorType_PulseType_Unit As String = ""
    Public Const Slider_OrgDirection_PulseType_Unit As String = ""
    Public Const Slider_OrgSpeed_PulseType_Unit As String = "(mm/s)"
    Public Const Slider_Language_PulseType_Unit As String = ""
    Public Const Slider_OrgShiftPosition_PulseType_Unit As String = "(*0.01mm)"
    Public Const Slider_OrgShiftSpeed_PulseType_Unit As String = "(mm/s)"


    Public Const Slider_Power_PulseType_Unit As String = "(level)"
    Public Const Slider_InputType_PulseType_Unit As String = "(No.)"
    Public Const Slider_InputMagnification_PulseType_Unit As String = "(No.)"

    Public Const Slider_Servo_PulseType_Unit As String = ""
    ''' <summary>
    ''' The slider's INPOS time uses the same 50 us step as the hand and rotary sets.
    ''' </summary>
    Public Const Slider_InposTime_PulseType_Unit As String = "(*50us)"

    Public Const Slider_ActuatorType_PulseType_Explanation As String = "Actuator type"
    Public Const Slider_OrgDirection_PulseType_Explanation As String = "Org return direction"
    Public Const Slider_OrgSpeed_PulseType_Explanation As String = "Org return speed"
    Public Const Slider_Language_PulseType_Explanation As String = "English Japanese switching"
    Public Const Slider_OrgShiftPosition_PulseType_Explanation As String = "Origin point shift"
    Public Const Slider_OrgShiftSpeed_PulseType_Explanation As String = "Origin point shift speed"

    Public Const Slider_Power_PulseType_Explanation As String = "pushing force"
    Public Const Slider_InputType_PulseType_Explanation As String = "Pulse train input mode change"
    Public Const Slider_InputMagnification_PulseType_Explanation As String = "Up-scaling function of pulse train"

    Public Const Slider_Servo_PulseType_Explanation As String = "Motor servo method"
    Public Const Slider_InposTime_PulseType_Explanation As String = "INPOS response time"

    'Rotary--------
    Public Const Rotary_ActuatorType_PulseType_Range As String = " - "
    ''' <summary>
    ''' Unlike the hand and slider pulse sets, the rotary pulse set carries an acceleration entry in
    ''' percent and no force entry.
    ''' </summary>
    Public Const Rotary_Acceration_PulseType_Range As String = " - "
    ''' <summary>
    ''' The rotary pulse direction string separates its two codes with a comma, unlike the rotary
    ''' point-mode text.
    ''' </summary>
    Public Const Rotary_OrgDirection_PulseType_Range As String = "0:CW, 1:CCW"
    Public Const Rotary_OrgSpeed_PulseType_Range As String = " - "
    Public Const Rotary_Language_PulseType_Range As String = "0 = English, 1 = Japanese"
    Public Const Rotary_OrgShiftPosition_PulseType_Range As String = " - "
    Public Const Rotary_OrgShiftSpeed_PulseType_Range As String = " - "

    Public Const Rotary_InputType_PulseType_Range As String = " - "
    Public Const Rotary_InputMagnification_PulseType_Range As String = " - "

    Public Const Rotary_Servo_PulseType_Range As String = "0:Use, 1:Not use"
    Public Const Rotary_InposTime_PulseType_Range As String = " - "

    Public Const Rotary_ActuatorType_PulseType_Unit As String = ""
    Public Const Rotary_Acceration_PulseType_Unit As String = "(%)"
    Public Const Rotary_OrgDirection_PulseType_Unit As String = ""
    ''' <summary>
    ''' Rotary pulse speeds keep the 0.01 rps unit of the rotary point set.
    ''' </summary>
    Public Const Rotary_OrgSpeed_PulseType_Unit As String = "(*0.01rps)"
    Public Const Rotary_Language_PulseType_Unit As String = ""
    ''' <summary>
    ''' The origin shift position is in 0.01 deg steps, so 4500 reads as 45.00 deg.
    ''' </summary>
    Public Const Rotary_OrgShiftPosition_PulseType_Unit As String = "(*0.01deg)"
    Public Const Rotary_OrgShiftSpeed_PulseType_Unit As String = "(*0.01rps)"

    Public Const Rotary_InputType_PulseType_Unit As String = "(No.)"
    Public Const Rotary_InputMagnification_PulseType_Unit As String = "(No.)"
    Public Const Rotary_Servo_PulseType_Unit As String = ""
    Public Const Rotary_InposTime_PulseType_Unit As String = "(*50us)"

    Public Const Rotary_ActuatorType_PulseType_Explanation As String = "Actuator type"
    ''' <summary>
    ''' The acceleration explanation matches the rotary point-mode wording, "Angular acceleration".
    ''' </summary>
    Public Const Rotary_Acceration_PulseType_Explanation As String = "Angular acceleration"
    Public Const Rotary_OrgDirection_PulseType_Explanation As String = "Org return direction"
    Public Const Rotary_OrgSpeed_PulseType_Explanation As String = "Org return speed"
    Public Const Rotary_Language_PulseType_Explanation As String = "English Japanese switching"
    Public Const Rotary_OrgShiftPosition_PulseType_Explanation As String = "Origin point shift"
    Public Const Rotary_OrgShiftSpeed_PulseType_Explanation As String = "Origin point shift speed"

    ''' <summary>
    ''' The input type, magnification, servo and INPOS explanations read the same in all three pulse
    ''' sets.
    ''' </summary>
    Public Const Rotary_InputType_PulseType_Explanation As String = "Pulse train input mode change"
    Public Const Rotary_InputMagnification_PulseType_Explanation As String = "Up-scaling function of pulse train"
    Public Const Rotary_Servo_PulseType_Explanation As String = "Motor servo method"
    Public Const Rotary_InposTime_PulseType_Explanation As String = "INPOS response time"
#End Region

End Module
