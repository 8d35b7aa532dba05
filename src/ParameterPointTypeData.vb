''' <summary>
''' Every member is Public in a Module, so the whole EVVIZO namespace reads these names without
''' qualification. Hand, Slider and Rotary each get a _Min, _Max and _Init set, and model-specific
''' constants follow wherever a range depends on the model.
''' </summary>
Module ParameterPointTypeData

''' <summary>
''' Hand lower bounds. Every value that is 16777215 in the generic Hand, Slider and Rotary sets has
''' a per-model block further down covering the same quantity. Here that applies to PushSpeed and
''' both SamplePosition entries. The other entries hold concrete bounds that apply to every Hand
''' model.
''' </summary>
Public Const HandParameterPointType_LimitPlus_Min As Integer = 0
Public Const HandParameterPointType_LimitMinus_Min As Integer = -9999
Public Const HandParameterPointType_Acceration_Min As Integer = 1
Public Const HandParameterPointType_OrgDirection_Min As Integer = 0
''' <summary>
''' Both PushSpeed bounds hold 16777215. The usable per-model range comes from the EWH PushSpeed_Min
''' and PushSpeed_Max blocks below, which give every model a floor of 1 and a model-specific
''' ceiling.
''' </summary>
Public Const HandParameterPointType_PushSpeed_Min As Integer = 16777215
Public Const HandParameterPointType_LowSpeedDistance_Min As Integer = 1
Public Const HandParameterPointType_LimitWidth_Min As Integer = 1
Public Const HandParameterPointType_OrgSpeed_Min As Integer = 1
Public Const HandParameterPointType_Language_Min As Integer = 0
Public Const HandParameterPointType_TeachSpeed_Min As Integer = 1
Public Const HandParameterPointType_TeachActUnit_Min As Integer = 1
Public Const HandParameterPointType_TeachPower_Min As Integer = 1
Public Const HandParameterPointType_MaxSpeed_Min As Integer = 1
''' <summary>
''' SamplePositionMax and SamplePositionMin hold 16777215 in Min, Max and Init-adjacent form here.
''' Each EWH model has its own symmetric window for them in the sampling section below.
''' </summary>
Public Const HandParameterPointType_SamplePositionMax_Min As Integer = 16777215
Public Const HandParameterPointType_SamplePositionMin_Min As Integer = 16777215
Public Const HandParameterPointType_SizeFunction_Min As Integer = 0
''' <summary>
''' These bounds of -32768 and 32767 are exactly the limits of a signed 16-bit Short. Any value kept
''' inside them converts to Short without overflow. Slider and Rotary use the same pair.
''' </summary>
Public Const HandParameterPointType_OrgShiftPosition_Min As Integer = -32768
Public Const HandParameterPointType_OrgShiftSpeed_Min As Integer = 1

''' <summary>
''' Each _Max pairs by name with the _Min above it. Language, OrgDirection and SizeFunction run from
''' 0 to 1, so they only ever take two values.
''' </summary>
Public Const HandParameterPointType_LimitPlus_Max As Integer = 9999
Public Const HandParameterPointType_LimitMinus_Max As Integer = 0
Public Const HandParameterPointType_Acceration_Max As Integer = 100
Public Const HandParameterPointType_OrgDirection_Max As Integer = 1
Public Const HandParameterPointType_PushSpeed_Max As Integer = 16777215
Public Const HandParameterPointType_LowSpeedDistance_Max As Integer = 9999
Public Const HandParameterPointType_LimitWidth_Max As Integer = 9999
''' <summary>
''' OrgSpeed and TeachSpeed share the 1 to 15 range, and both start at 5 in the Init set. Rotary
''' replaces these with per-model EWHRT ranges up to 50 and 100.
''' </summary>
Public Const HandParameterPointType_OrgSpeed_Max As Integer = 15
Public Const HandParameterPointType_Language_Max As Integer = 1
Public Const HandParameterPointType_TeachSpeed_Max As Integer = 15
Public Const HandParameterPointType_TeachActUnit_Max As Integer = 9999
Public Const HandParameterPointType_TeachPower_Max As Integer = 10
Public Const HandParameterPointType_MaxSpeed_Max As Integer = 100
Public Const HandParameterPointType_SamplePositionMax_Max As Integer = 16777215
Public Const HandParameterPointType_SamplePositionMin_Max As Integer = 16777215
Public Const HandParameterPointType_SizeFunction_Max As Integer = 1
Public Const HandParameterPointType_OrgShiftPosition_Max As Integer = 32767
Public Const HandParameterPointType_OrgShiftSpeed_Max As Integer = 15

''' <summary>
''' Defaults for a Hand. Where Min and Max are concrete, the default sits inside them. For example,
''' Acceration starts at its Max of 100, and LowSpeedDistance and LimitWidth start at 200 within 1
''' to 9999.
''' </summary>
Public Const HandParameterPointType_LimitPlus_Init As Integer = 20
''' <summary>
''' This default is 16777215, while the generic range is -9999 to 0. Each EWH model supplies its own
''' LimitMinus_Init in the limit section below, all of which fall inside that range.
''' </summary>
Public Const HandParameterPointType_LimitMinus_Init As Integer = 16777215
Public Const HandParameterPointType_Acceration_Init As Integer = 100
Public Const HandParameterPointType_OrgDirection_Init As Integer = 0
''' <summary>
''' The shared PushSpeed default of 10 fits every EWH model's own range. The per-model floor is 1,
''' and the smallest per-model ceiling is 10 (EWHA24A, EWHA36A and EWHA36H), so 10 is never out of
''' bounds.
''' </summary>
Public Const HandParameterPointType_PushSpeed_Init As Integer = 10
Public Const HandParameterPointType_LowSpeedDistance_Init As Integer = 200
Public Const HandParameterPointType_LimitWidth_Init As Integer = 200
Public Const HandParameterPointType_OrgSpeed_Init As Integer = 5
Public Const HandParameterPointType_Language_Init As Integer = 1
Public Const HandParameterPointType_TeachSpeed_Init As Integer = 5
Public Const HandParameterPointType_TeachActUnit_Init As Integer = 10
Public Const HandParameterPointType_TeachPower_Init As Integer = 5
Public Const HandParameterPointType_MaxSpeed_Init As Integer = 100
''' <summary>
''' A default of 0 lies inside every EWH sampling window, since each window runs symmetrically from
''' minus to plus the model's Distance_Init.
''' </summary>
Public Const HandParameterPointType_SamplePositionMax_Init As Integer = 0
Public Const HandParameterPointType_SamplePositionMin_Init As Integer = 0
Public Const HandParameterPointType_SizeFunction_Init As Integer = 0
Public Const HandParameterPointType_OrgShiftPosition_Init As Integer = 0
Public Const HandParameterPointType_OrgShiftSpeed_Init As Integer = 5

'EWHシリーズ　パラメータ
'-------------------------------＜リミット制約-＞----------------------------
Public Const HandParameterPointType_EWHA12A_LimitMinus_Init As Integer = -700
''' <summary>
''' One value per EWH model, seven in all. Each equals the negative of that model's Distance_Init
''' and the lower end of its SamplePosition windows. For example, EWHA12H has -1100 here, a
''' Distance_Init of 1100, and windows of -1100 to 1100. Changing one of these numbers without the
''' matching ones breaks that relation.
''' </summary>
Public Const HandParameterPointType_EWHA24A_LimitMinus_Init As Integer = -1000
Public Const HandParameterPointType_EWHA36A_LimitMinus_Init As Integer = -1000
Public Const HandParameterPointType_EWHA6H_LimitMinus_Init As Integer = -700
Public Const HandParameterPointType_EWHA12H_LimitMinus_Init As Integer = -1100
Public Const HandParameterPointType_EWHA24H_LimitMinus_Init As Integer = -1300
Public Const HandParameterPointType_EWHA36H_LimitMinus_Init As Integer = -1300

''' <summary>
''' The floor is 1 for all seven EWH models, so only the ceilings below separate them.
''' </summary>
Public Const HandParameterPointType_EWHA12A_PushSpeed_Min As Integer = 1
Public Const HandParameterPointType_EWHA24A_PushSpeed_Min As Integer = 1
Public Const HandParameterPointType_EWHA36A_PushSpeed_Min As Integer = 1
Public Const HandParameterPointType_EWHA6H_PushSpeed_Min As Integer = 1
Public Const HandParameterPointType_EWHA12H_PushSpeed_Min As Integer = 1
Public Const HandParameterPointType_EWHA24H_PushSpeed_Min As Integer = 1
Public Const HandParameterPointType_EWHA36H_PushSpeed_Min As Integer = 1

''' <summary>
''' Ceilings range from 10 to 50, with EWHA6H the highest at 50. The same model letter does not
''' imply the same ceiling: EWHA24A allows 10, while EWHA24H allows 20.
''' </summary>
Public Const HandParameterPointType_EWHA12A_PushSpeed_Max As Integer = 35
Public Const HandParameterPointType_EWHA24A_PushSpeed_Max As Integer = 10
Public Const HandParameterPointType_EWHA36A_PushSpeed_Max As Integer = 10
Public Const HandParameterPointType_EWHA6H_PushSpeed_Max As Integer = 50
Public Const HandParameterPointType_EWHA12H_PushSpeed_Max As Integer = 35
Public Const HandParameterPointType_EWHA24H_PushSpeed_Max As Integer = 20
Public Const HandParameterPointType_EWHA36H_PushSpeed_Max As Integer = 10

''' <summary>
''' Unlike the Const entries, these are writable module fields. There is one copy for the whole
''' process, readable and writable from anywhere in the namespace. They start at 0, the Integer
''' default, and nothing in this module assigns them.
''' </summary>
Public HandParameterPointType_PushSpeed_No_Min As Integer
Public HandParameterPointType_PushSpeed_No_Max As Integer

'----------------------------------------------------------------------------
'-------------------------------＜サンプリング変化可能範囲＞----------------------------
Public Const HandParameterPointType_EWHA12A_Distance_Init As Integer = 700
''' <summary>
''' Per-model distance values, matching the magnitude of each model's LimitMinus_Init above. For
''' example, EWHA24A has -1000 there and 1000 here.
''' </summary>
Public Const HandParameterPointType_EWHA24A_Distance_Init As Integer = 1000
Public Const HandParameterPointType_EWHA36A_Distance_Init As Integer = 1000
Public Const HandParameterPointType_EWHA6H_Distance_Init As Integer = 700
Public Const HandParameterPointType_EWHA12H_Distance_Init As Integer = 1100
Public Const HandParameterPointType_EWHA24H_Distance_Init As Integer = 1300
Public Const HandParameterPointType_EWHA36H_Distance_Init As Integer = 1300

''' <summary>
''' Lower end of the SamplePositionMax window, always the negative of the same model's
''' Distance_Init. EWHA6H gives -700 against its distance of 700.
''' </summary>
Public Const HandParameterPointType_EWHA12A_SamplePositionMax_Min As Integer = -700
Public Const HandParameterPointType_EWHA24A_SamplePositionMax_Min As Integer = -1000
Public Const HandParameterPointType_EWHA36A_SamplePositionMax_Min As Integer = -1000
Public Const HandParameterPointType_EWHA6H_SamplePositionMax_Min As Integer = -700
Public Const HandParameterPointType_EWHA12H_SamplePositionMax_Min As Integer = -1100
Public Const HandParameterPointType_EWHA24H_SamplePositionMax_Min As Integer = -1300
Public Const HandParameterPointType_EWHA36H_SamplePositionMax_Min As Integer = -1300

''' <summary>
''' Upper end of the SamplePositionMax window, equal to the model's Distance_Init. This makes each
''' window symmetric around 0, for example -1300 to 1300 for EWHA24H and EWHA36H.
''' </summary>
Public Const HandParameterPointType_EWHA12A_SamplePositionMax_Max As Integer = 700
Public Const HandParameterPointType_EWHA24A_SamplePositionMax_Max As Integer = 1000
Public Const HandParameterPointType_EWHA36A_SamplePositionMax_Max As Integer = 1000
Public Const HandParameterPointType_EWHA6H_SamplePositionMax_Max As Integer = 700
Public Const HandParameterPointType_EWHA12H_SamplePositionMax_Max As Integer = 1100
Public Const HandParameterPointType_EWHA24H_SamplePositionMax_Max As Integer = 1300
Public Const HandParameterPointType_EWHA36H_SamplePositionMax_Max As Integer = 1300

''' <summary>
''' Writable companions for the SamplePositionMax range. Like the PushSpeed pair, they hold 0 until
''' assigned, and any write is seen by all readers in the process.
''' </summary>
Public HandParameterPointType_SamplePositionMax_No_Min As Integer
Public HandParameterPointType_SamplePositionMax_No_Max As Integer

''' <summary>
''' For each EWH model these bounds are identical to the SamplePositionMax bounds above. Both ends
''' of the sampling span share one window, so changing a model's window means editing both blocks.
''' </summary>
Public Const HandParameterPointType_EWHA12A_SamplePositionMin_Min As Integer = -700
Public Const HandParameterPointType_EWHA24A_SamplePositionMin_Min As Integer = -1000
Public Const HandParameterPointType_EWHA36A_SamplePositionMin_Min As Integer = -1000
Public Const HandParameterPointType_EWHA6H_SamplePositionMin_Min As Integer = -700
Public Const HandParameterPointType_EWHA12H_SamplePositionMin_Min As Integer = -1100
Public Const HandParameterPointType_EWHA24H_SamplePositionMin_Min As Integer = -1300
Public Const HandParameterPointType_EWHA36H_SamplePositionMin_Min As Integer = -1300

''' <summary>
''' Same ceilings as the SamplePositionMax_Max block, model by model.
''' </summary>
Public Const HandParameterPointType_EWHA12A_SamplePositionMin_Max As Integer = 700
Public Const HandParameterPointType_EWHA24A_SamplePositionMin_Max As Integer = 1000
Public Const HandParameterPointType_EWHA36A_SamplePositionMin_Max As Integer = 1000
Public Const HandParameterPointType_EWHA6H_SamplePositionMin_Max As Integer = 700
Public Const HandParameterPointType_EWHA12H_SamplePositionMin_Max As Integer = 1100
Public Const HandParameterPointType_EWHA24H_SamplePositionMin_Max As Integer = 1300
Public Const HandParameterPointType_EWHA36H_SamplePositionMin_Max As Integer = 1300


''' <summary>
''' Writable companions for the SamplePositionMin range. They start at 0 like the other _No_ fields.
''' </summary>
Public HandParameterPointType_SamplePositionMin_No_Min As Integer
Public HandParameterPointType_SamplePositionMin_No_Max As Integer

''' <summary>
''' Slider lower bounds. The Slider set matches Hand in every Min, Max and Init except four entries:
''' PushSpeed_Min, PushSpeed_Max, LimitPlus_Init and LimitMinus_Init. A change to a shared entry on
''' one side usually needs the same change on the other.
''' </summary>
Public Const SliderParameterPointType_LimitPlus_Min As Integer = 0
Public Const SliderParameterPointType_LimitMinus_Min As Integer = -9999
Public Const SliderParameterPointType_Acceration_Min As Integer = 1
Public Const SliderParameterPointType_OrgDirection_Min As Integer = 0
''' <summary>
''' Slider push speed has a concrete range of 1 to 10 with no per-model block. The Init of 10
''' therefore sits at the Max.
''' </summary>
Public Const SliderParameterPointType_PushSpeed_Min As Integer = 1
Public Const SliderParameterPointType_LowSpeedDistance_Min As Integer = 1
Public Const SliderParameterPointType_LimitWidth_Min As Integer = 1
Public Const SliderParameterPointType_OrgSpeed_Min As Integer = 1
Public Const SliderParameterPointType_Language_Min As Integer = 0
Public Const SliderParameterPointType_TeachSpeed_Min As Integer = 1
Public Const SliderParameterPointType_TeachActUnit_Min As Integer = 1
Public Const SliderParameterPointType_TeachPower_Min As Integer = 1
Public Const SliderParameterPointType_MaxSpeed_Min As Integer = 1
''' <summary>
''' These hold 16777215, and the EWM sampling blocks below supply each model's actual window.
''' </summary>
Public Const SliderParameterPointType_SamplePositionMax_Min As Integer = 16777215
Public Const SliderParameterPointType_SamplePositionMin_Min As Integer = 16777215
Public Const SliderParameterPointType_SizeFunction_Min As Integer = 0
Public Const SliderParameterPointType_OrgShiftPosition_Min As Integer = -32768
Public Const SliderParameterPointType_OrgShiftSpeed_Min As Integer = 1

''' <summary>
''' Upper bounds, identical to Hand except PushSpeed, which is 10 here instead of 16777215.
''' </summary>
Public Const SliderParameterPointType_LimitPlus_Max As Integer = 9999
Public Const SliderParameterPointType_LimitMinus_Max As Integer = 0
Public Const SliderParameterPointType_Acceration_Max As Integer = 100
Public Const SliderParameterPointType_OrgDirection_Max As Integer = 1
Public Const SliderParameterPointType_PushSpeed_Max As Integer = 10
Public Const SliderParameterPointType_LowSpeedDistance_Max As Integer = 9999
Public Const SliderParameterPointType_LimitWidth_Max As Integer = 9999
Public Const SliderParameterPointType_OrgSpeed_Max As Integer = 15
Public Const SliderParameterPointType_Language_Max As Integer = 1
Public Const SliderParameterPointType_TeachSpeed_Max As Integer = 15
Public Const SliderParameterPointType_TeachActUnit_Max As Integer = 9999
Public Const SliderParameterPointType_TeachPower_Max As Integer = 10
Public Const SliderParameterPointType_MaxSpeed_Max As Integer = 100
Public Const SliderParameterPointType_SamplePositionMax_Max As Integer = 16777215
Public Const SliderParameterPointType_SamplePositionMin_Max As Integer = 16777215
Public Const SliderParameterPointType_SizeFunction_Max As Integer = 1
Public Const SliderParameterPointType_OrgShiftPosition_Max As Integer = 32767
Public Const SliderParameterPointType_OrgShiftSpeed_Max As Integer = 15

''' <summary>
''' LimitPlus_Init holds 16777215, and the EWM models supply their own LimitPlus_Init below, all
''' within 0 to 9999. The Hand pattern is mirrored: there the plus default is concrete at 20 and the
''' minus default is per-model, whereas here the minus default is concrete at -20.
''' </summary>
Public Const SliderParameterPointType_LimitPlus_Init As Integer = 16777215
Public Const SliderParameterPointType_LimitMinus_Init As Integer = -20
Public Const SliderParameterPointType_Acceration_Init As Integer = 100
Public Const SliderParameterPointType_OrgDirection_Init As Integer = 0
Public Const SliderParameterPointType_PushSpeed_Init As Integer = 10
Public Const SliderParameterPointType_LowSpeedDistance_Init As Integer = 200
Public Const SliderParameterPointType_LimitWidth_Init As Integer = 200
Public Const SliderParameterPointType_OrgSpeed_Init As Integer = 5
Public Const SliderParameterPointType_Language_Init As Integer = 1
Public Const SliderParameterPointType_TeachSpeed_Init As Integer = 5
Public Const SliderParameterPointType_TeachActUnit_Init As Integer = 10
Public Const SliderParameterPointType_TeachPower_Init As Integer = 5
Public Const SliderParameterPointType_MaxSpeed_Init As Integer = 100
Public Const SliderParameterPointType_SamplePositionMax_Init As Integer = 0
Public Const SliderParameterPointType_SamplePositionMin_Init As Integer = 0
Public Const SliderParameterPointType_SizeFunction_Init As Integer = 0
Public Const SliderParameterPointType_OrgShiftPosition_Init As Integer = 0
Public Const SliderParameterPointType_OrgShiftSpeed_Init As Integer = 5

'EWMシリーズ　パラメータ
'-------------------------------＜リミット制約-＞----------------------------
Public Const SliderParameterPointType_EWM5SA20_LimitPlus_Init As Integer = 2000
''' <summary>
''' One value per EWM model, four in all. Models whose names share the numeral 20 get 2000, and
''' those sharing 40 get 4000. Each equals that model's Distance_Init and the upper end of its
''' SamplePosition windows.
''' </summary>
Public Const SliderParameterPointType_EWM5SA40_LimitPlus_Init As Integer = 4000
Public Const SliderParameterPointType_EWM5HA20_LimitPlus_Init As Integer = 2000
Public Const SliderParameterPointType_EWM5HA40_LimitPlus_Init As Integer = 4000

''' <summary>
''' Same numbers as the LimitPlus_Init block above, model by model. EWM5HA40, for example, has 4000
''' in both.
''' </summary>
Public Const SliderParameterPointType_EWM5SA20_Distance_Init As Integer = 2000
Public Const SliderParameterPointType_EWM5SA40_Distance_Init As Integer = 4000
Public Const SliderParameterPointType_EWM5HA20_Distance_Init As Integer = 2000
Public Const SliderParameterPointType_EWM5HA40_Distance_Init As Integer = 4000
'----------------------------------------------------------------------------
'-------------------------------＜サンプリング変化可能範囲＞----------------------------
Public Const SliderParameterPointType_EWM5SA20_SamplePositionMax_Min As Integer = -2000
''' <summary>
''' The window runs from minus Distance_Init to plus Distance_Init, for example -2000 to 2000 for
''' EWM5SA20.
''' </summary>
Public Const SliderParameterPointType_EWM5SA40_SamplePositionMax_Min As Integer = -4000
Public Const SliderParameterPointType_EWM5HA20_SamplePositionMax_Min As Integer = -2000
Public Const SliderParameterPointType_EWM5HA40_SamplePositionMax_Min As Integer = -4000

Public Const SliderParameterPointType_EWM5SA20_SamplePositionMax_Max As Integer = 2000
Public Const SliderParameterPointType_EWM5SA40_SamplePositionMax_Max As Integer = 4000
Public Const SliderParameterPointType_EWM5HA20_SamplePositionMax_Max As Integer = 2000
Public Const SliderParameterPointType_EWM5HA40_SamplePositionMax_Max As Integer = 4000

''' <summary>
''' Writable Slider companions for the SamplePositionMax range. There is one shared copy per
''' process, starting at 0.
''' </summary>
Public SliderParameterPointType_SamplePositionMax_No_Min As Integer
Public SliderParameterPointType_SamplePositionMax_No_Max As Integer

''' <summary>
''' These bounds repeat the SamplePositionMax window for each EWM model, so both ends of the span
''' use the same limits.
''' </summary>
Public Const SliderParameterPointType_EWM5SA20_SamplePositionMin_Min As Integer = -2000
Public Const SliderParameterPointType_EWM5SA40_SamplePositionMin_Min As Integer = -4000
Public Const SliderParameterPointType_EWM5HA20_SamplePositionMin_Min As Integer = -2000
Public Const SliderParameterPointType_EWM5HA40_SamplePositionMin_Min As Integer = -4000

Public Const SliderParameterPointType_EWM5SA20_SamplePositionMin_Max As Integer = 2000
Public Const SliderParameterPointType_EWM5SA40_SamplePositionMin_Max As Integer = 4000
Public Const SliderParameterPointType_EWM5HA20_SamplePositionMin_Max As Integer = 2000
Public Const SliderParameterPointType_EWM5HA40_SamplePositionMin_Max As Integer = 4000

''' <summary>
''' Writable Slider companions for the SamplePositionMin range, starting at 0 until assigned.
''' </summary>
Public SliderParameterPointType_SamplePositionMin_No_Min As Integer
Public SliderParameterPointType_SamplePositionMin_No_Max As Integer
'-------------------------------------------------------------------------------

Public Const RotaryParameterPointType_LimitPlus_Min As Integer = 0
''' <summary>
''' The Rotary set has a different member list from Hand and Slider. It adds Inertia and Distance
''' and has no PushSpeed, LowSpeedDistance, LimitWidth, TeachPower, SamplePosition or SizeFunction
''' entries. Inertia, OrgSpeed, TeachSpeed and OrgShiftSpeed hold 16777215 in Min, Max and Init, and
''' each has an EWHRT block below.
''' </summary>
Public Const RotaryParameterPointType_LimitMinus_Min As Integer = -9999
Public Const RotaryParameterPointType_Inertia_Min As Integer = 16777215
Public Const RotaryParameterPointType_Acceration_Min As Integer = 1
Public Const RotaryParameterPointType_OrgDirection_Min As Integer = 0
Public Const RotaryParameterPointType_OrgSpeed_Min As Integer = 16777215
''' <summary>
''' Distance ranges from 360 to 32400, and its Init of 360 sits at the Min.
''' </summary>
Public Const RotaryParameterPointType_Distance_Min As Integer = 360
Public Const RotaryParameterPointType_Language_Min As Integer = 0
Public Const RotaryParameterPointType_TeachSpeed_Min As Integer = 16777215
Public Const RotaryParameterPointType_TeachActUnit_Min As Integer = 1
Public Const RotaryParameterPointType_MaxSpeed_Min As Integer = 1
Public Const RotaryParameterPointType_OrgShiftPosition_Min As Integer = -32768
Public Const RotaryParameterPointType_OrgShiftSpeed_Min As Integer = 16777215

''' <summary>
''' Upper bounds for Rotary. LimitPlus, LimitMinus, Acceration, OrgDirection, Language,
''' TeachActUnit, MaxSpeed and OrgShiftPosition share the Hand and Slider values.
''' </summary>
Public Const RotaryParameterPointType_LimitPlus_Max As Integer = 9999
Public Const RotaryParameterPointType_LimitMinus_Max As Integer = 0
Public Const RotaryParameterPointType_Inertia_Max As Integer = 16777215
Public Const RotaryParameterPointType_Acceration_Max As Integer = 100
Public Const RotaryParameterPointType_OrgDirection_Max As Integer = 1
Public Const RotaryParameterPointType_OrgSpeed_Max As Integer = 16777215
Public Const RotaryParameterPointType_Distance_Max As Integer = 32400
Public Const RotaryParameterPointType_Language_Max As Integer = 1
Public Const RotaryParameterPointType_TeachSpeed_Max As Integer = 16777215
Public Const RotaryParameterPointType_TeachActUnit_Max As Integer = 9999
Public Const RotaryParameterPointType_MaxSpeed_Max As Integer = 100
Public Const RotaryParameterPointType_OrgShiftPosition_Max As Integer = 32767
Public Const RotaryParameterPointType_OrgShiftSpeed_Max As Integer = 16777215

''' <summary>
''' Both limit defaults are 0, the one value common to the plus range (0 to 9999) and the minus
''' range (-9999 to 0). OrgDirection starts at 1, and TeachActUnit at 50, where Hand and Slider
''' start at 0 and 10.
''' </summary>
Public Const RotaryParameterPointType_LimitPlus_Init As Integer = 0
Public Const RotaryParameterPointType_LimitMinus_Init As Integer = 0
Public Const RotaryParameterPointType_Inertia_Init As Integer = 16777215
Public Const RotaryParameterPointType_Acceration_Init As Integer = 100
Public Const RotaryParameterPointType_OrgDirection_Init As Integer = 1
Public Const RotaryParameterPointType_OrgSpeed_Init As Integer = 16777215
Public Const RotaryParameterPointType_Distance_Init As Integer = 360
Public Const RotaryParameterPointType_Language_Init As Integer = 1
Public Const RotaryParameterPointType_TeachSpeed_Init As Integer = 16777215
Public Const RotaryParameterPointType_TeachActUnit_Init As Integer = 50
Public Const RotaryParameterPointType_MaxSpeed_Init As Integer = 100
Public Const RotaryParameterPointType_OrgShiftPosition_Init As Integer = 0
Public Const RotaryParameterPointType_OrgShiftSpeed_Init As Integer = 16777215

'-------------------------------＜慣性モーメント＞----------------------------
Public Const RotaryParameterPointType_EWHRT1A_Inertia_Min As Integer = 0
''' <summary>
''' The inertia floor is 0 for all seven EWHRT models, so only the ceilings and defaults differ.
''' </summary>
Public Const RotaryParameterPointType_EWHRT3A_Inertia_Min As Integer = 0
Public Const RotaryParameterPointType_EWHRT5A_Inertia_Min As Integer = 0
Public Const RotaryParameterPointType_EWHRT10A_Inertia_Min As Integer = 0
Public Const RotaryParameterPointType_EWHRT20A_Inertia_Min As Integer = 0
Public Const RotaryParameterPointType_EWHRT40A_Inertia_Min As Integer = 0
Public Const RotaryParameterPointType_EWHRT60A_Inertia_Min As Integer = 0

''' <summary>
''' Ceilings do not grow with the numeral in the model name: EWHRT20A allows 20000, while EWHRT40A
''' and EWHRT60A allow only 50 and 100. None can be derived from another.
''' </summary>
Public Const RotaryParameterPointType_EWHRT1A_Inertia_Max As Integer = 300
Public Const RotaryParameterPointType_EWHRT3A_Inertia_Max As Integer = 1000
Public Const RotaryParameterPointType_EWHRT5A_Inertia_Max As Integer = 3000
Public Const RotaryParameterPointType_EWHRT10A_Inertia_Max As Integer = 2000
Public Const RotaryParameterPointType_EWHRT20A_Inertia_Max As Integer = 20000
Public Const RotaryParameterPointType_EWHRT40A_Inertia_Max As Integer = 50
Public Const RotaryParameterPointType_EWHRT60A_Inertia_Max As Integer = 100

''' <summary>
''' Each model's default inertia equals its Max above, so a new model starts at the top of its
''' range.
''' </summary>
Public Const RotaryParameterPointType_EWHRT1A_Inertia_Init As Integer = 300
Public Const RotaryParameterPointType_EWHRT3A_Inertia_Init As Integer = 1000
Public Const RotaryParameterPointType_EWHRT5A_Inertia_Init As Integer = 3000
Public Const RotaryParameterPointType_EWHRT10A_Inertia_Init As Integer = 2000
Public Const RotaryParameterPointType_EWHRT20A_Inertia_Init As Integer = 20000
Public Const RotaryParameterPointType_EWHRT40A_Inertia_Init As Integer = 50
Public Const RotaryParameterPointType_EWHRT60A_Inertia_Init As Integer = 100

''' <summary>
''' Writable Rotary companions for the Inertia range. They hold 0 until assigned and are shared
''' process-wide.
''' </summary>
Public RotaryParameterPointType_Inertia_No_Min As Integer
Public RotaryParameterPointType_Inertia_No_Max As Integer
'--------------------------------------------------------------------

'-------------------------------＜サンプリング速度＞----------------------------
Public Const RotaryParameterPointType_EWHRT1A_OrgSpeed_Min As Integer = 50
''' <summary>
''' EWHRT1A has Min, Max and Init all at 50, which leaves it a single allowed value. The other six
''' models run from 1 to 50 with a default of 10.
''' </summary>
Public Const RotaryParameterPointType_EWHRT3A_OrgSpeed_Min As Integer = 1
Public Const RotaryParameterPointType_EWHRT5A_OrgSpeed_Min As Integer = 1
Public Const RotaryParameterPointType_EWHRT10A_OrgSpeed_Min As Integer = 1
Public Const RotaryParameterPointType_EWHRT20A_OrgSpeed_Min As Integer = 1
Public Const RotaryParameterPointType_EWHRT40A_OrgSpeed_Min As Integer = 1
Public Const RotaryParameterPointType_EWHRT60A_OrgSpeed_Min As Integer = 1

''' <summary>
''' Every EWHRT model shares the ceiling of 50, so only EWHRT1A's raised floor sets it apart.
''' </summary>
Public Const RotaryParameterPointType_EWHRT1A_OrgSpeed_Max As Integer = 50
Public Const RotaryParameterPointType_EWHRT3A_OrgSpeed_Max As Integer = 50
Public Const RotaryParameterPointType_EWHRT5A_OrgSpeed_Max As Integer = 50
Public Const RotaryParameterPointType_EWHRT10A_OrgSpeed_Max As Integer = 50
Public Const RotaryParameterPointType_EWHRT20A_OrgSpeed_Max As Integer = 50
Public Const RotaryParameterPointType_EWHRT40A_OrgSpeed_Max As Integer = 50
Public Const RotaryParameterPointType_EWHRT60A_OrgSpeed_Max As Integer = 50

''' <summary>
''' Defaults sit inside each range: 50 for EWHRT1A, whose range is exactly 50, and 10 for the rest,
''' within 1 to 50.
''' </summary>
Public Const RotaryParameterPointType_EWHRT1A_OrgSpeed_Init As Integer = 50
Public Const RotaryParameterPointType_EWHRT3A_OrgSpeed_Init As Integer = 10
Public Const RotaryParameterPointType_EWHRT5A_OrgSpeed_Init As Integer = 10
Public Const RotaryParameterPointType_EWHRT10A_OrgSpeed_Init As Integer = 10
Public Const RotaryParameterPointType_EWHRT20A_OrgSpeed_Init As Integer = 10
Public Const RotaryParameterPointType_EWHRT40A_OrgSpeed_Init As Integer = 10
Public Const RotaryParameterPointType_EWHRT60A_OrgSpeed_Init As Integer = 10

''' <summary>
''' Writable Rotary companions for the OrgSpeed range, starting at 0 like every _No_ field.
''' </summary>
Public RotaryParameterPointType_OrgSpeed_No_Min As Integer
Public RotaryParameterPointType_OrgSpeed_No_Max As Integer
'---------------------------------------------------------------------
'-------------------------------＜ティーチ速度＞----------------------------
Public Const RotaryParameterPointType_EWHRT1A_TeachSpeed_Min As Integer = 50
''' <summary>
''' As with OrgSpeed, EWHRT1A has a floor of 50 while the others start at 1. Here the ceiling of 100
''' leaves EWHRT1A a range of 50 to 100 rather than a single value.
''' </summary>
Public Const RotaryParameterPointType_EWHRT3A_TeachSpeed_Min As Integer = 1
Public Const RotaryParameterPointType_EWHRT5A_TeachSpeed_Min As Integer = 1
Public Const RotaryParameterPointType_EWHRT10A_TeachSpeed_Min As Integer = 1
Public Const RotaryParameterPointType_EWHRT20A_TeachSpeed_Min As Integer = 1
Public Const RotaryParameterPointType_EWHRT40A_TeachSpeed_Min As Integer = 1
Public Const RotaryParameterPointType_EWHRT60A_TeachSpeed_Min As Integer = 1

''' <summary>
''' The ceiling is 100 for all seven models.
''' </summary>
Public Const RotaryParameterPointType_EWHRT1A_TeachSpeed_Max As Integer = 100
Public Const RotaryParameterPointType_EWHRT3A_TeachSpeed_Max As Integer = 100
Public Const RotaryParameterPointType_EWHRT5A_TeachSpeed_Max As Integer = 100
Public Const RotaryParameterPointType_EWHRT10A_TeachSpeed_Max As Integer = 100
Public Const RotaryParameterPointType_EWHRT20A_TeachSpeed_Max As Integer = 100
Public Const RotaryParameterPointType_EWHRT40A_TeachSpeed_Max As Integer = 100
Public Const RotaryParameterPointType_EWHRT60A_TeachSpeed_Max As Integer = 100

''' <summary>
''' EWHRT1A starts at its floor of 50, and the other six start at 20, within 1 to 100.
''' </summary>
Public Const RotaryParameterPointType_EWHRT1A_TeachSpeed_Init As Integer = 50
Public Const RotaryParameterPointType_EWHRT3A_TeachSpeed_Init As Integer = 20
Public Const RotaryParameterPointType_EWHRT5A_TeachSpeed_Init As Integer = 20
Public Const RotaryParameterPointType_EWHRT10A_TeachSpeed_Init As Integer = 20
Public Const RotaryParameterPointType_EWHRT20A_TeachSpeed_Init As Integer = 20
Public Const RotaryParameterPointType_EWHRT40A_TeachSpeed_Init As Integer = 20
Public Const RotaryParameterPointType_EWHRT60A_TeachSpeed_Init As Integer = 20

''' <summary>
''' Writable Rotary companions for the TeachSpeed range.
''' </summary>
Public RotaryParameterPointType_TeachSpeed_No_Min As Integer
Public RotaryParameterPointType_TeachSpeed_No_Max As Integer
'---------------------------------------------------------------------

'-------------------------------＜補助原点復帰速度＞----------------------------
Public Const RotaryParameterPointType_EWHRT1A_OrgShiftSpeed_Min As Integer = 50
''' <summary>
''' For each model, the OrgShiftSpeed bounds copy the TeachSpeed bounds: 50 to 100 for EWHRT1A and 1
''' to 100 for the rest. The defaults below copy the OrgSpeed defaults instead.
''' </summary>
Public Const RotaryParameterPointType_EWHRT3A_OrgShiftSpeed_Min As Integer = 1
Public Const RotaryParameterPointType_EWHRT5A_OrgShiftSpeed_Min As Integer = 1
Public Const RotaryParameterPointType_EWHRT10A_OrgShiftSpeed_Min As Integer = 1
Public Const RotaryParameterPointType_EWHRT20A_OrgShiftSpeed_Min As Integer = 1
Public Const RotaryParameterPointType_EWHRT40A_OrgShiftSpeed_Min As Integer = 1
Public Const RotaryParameterPointType_EWHRT60A_OrgShiftSpeed_Min As Integer = 1

''' <summary>
''' The ceiling is 100 for every model, the same as TeachSpeed.
''' </summary>
Public Const RotaryParameterPointType_EWHRT1A_OrgShiftSpeed_Max As Integer = 100
Public Const RotaryParameterPointType_EWHRT3A_OrgShiftSpeed_Max As Integer = 100
Public Const RotaryParameterPointType_EWHRT5A_OrgShiftSpeed_Max As Integer = 100
Public Const RotaryParameterPointType_EWHRT10A_OrgShiftSpeed_Max As Integer = 100
Public Const RotaryParameterPointType_EWHRT20A_OrgShiftSpeed_Max As Integer = 100
Public Const RotaryParameterPointType_EWHRT40A_OrgShiftSpeed_Max As Integer = 100
Public Const RotaryParameterPointType_EWHRT60A_OrgShiftSpeed_Max As Integer = 100

''' <summary>
''' The defaults are 50 for EWHRT1A and 10 for the rest, matching the OrgSpeed defaults model by
''' model. Both fall inside the 50 to 100 and 1 to 100 ranges above.
''' </summary>
Public Const RotaryParameterPointType_EWHRT1A_OrgShiftSpeed_Init As Integer = 50
Public Const RotaryParameterPointType_EWHRT3A_OrgShiftSpeed_Init As Integer = 10
Public Const RotaryParameterPointType_EWHRT5A_OrgShiftSpeed_Init As Integer = 10
Public Const RotaryParameterPointType_EWHRT10A_OrgShiftSpeed_Init As Integer = 10
Public Const RotaryParameterPointType_EWHRT20A_OrgShiftSpeed_Init As Integer = 10
Public Const RotaryParameterPointType_EWHRT40A_OrgShiftSpeed_Init As Integer = 10
Public Const RotaryParameterPointType_EWHRT60A_OrgShiftSpeed_Init As Integer = 10

''' <summary>
''' Writable Rotary companions for the OrgShiftSpeed range. They start at 0 and are shared across
''' the process like the other _No_ pairs.
''' </summary>
Public RotaryParameterPointType_OrgShiftSpeed_No_Min As Integer
Public RotaryParameterPointType_OrgShiftSpeed_No_Max As Integer
'--------------------------------------------------------------------


End Module
