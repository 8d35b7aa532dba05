' Fixed per-model values for the hand, slider and rotary actuator models, stored as Single
' constants, one for each model named in the acceleration table.
Imports System.Math

Module PulseMoveUnitData
    'この値が、アクチュエータに渡されるもの 
    'Hand
    Public Const Hand_EWHA12A_PulseMoveUnitData As Single = 0.0010737865 
    ''' <summary>
    ''' Single keeps about seven significant digits, so longer literals such as 0.00035792886 are
    ''' rounded when stored.
    ''' </summary>
    Public Const Hand_EWHA24A_PulseMoveUnitData As Single = 0.0004930653 
    Public Const Hand_EWHA36A_PulseMoveUnitData As Single = 0.00035792886 
    Public Const Hand_EWHA6H_PulseMoveUnitData As Single = 0.002191401 
    Public Const Hand_EWHA12H_PulseMoveUnitData As Single = 0.00065449846
    Public Const Hand_EWHA24H_PulseMoveUnitData As Single = 0.00032724923
    Public Const Hand_EWHA36H_PulseMoveUnitData As Single = 0.00021475731

    'Slider
    Public Const Slider_EWM5SA20_PulseMoveUnitData As Single = 0.00053689326 
    ''' <summary>
    ''' The 20 and 40 variants of each slider series carry identical values.
    ''' </summary>
    Public Const Slider_EWM5SA40_PulseMoveUnitData As Single = 0.00053689326 
    Public Const Slider_EWM5HA20_PulseMoveUnitData As Single = 0.0013422332 
    Public Const Slider_EWM5HA40_PulseMoveUnitData As Single = 0.0013422332

    'Rotary
    Public Const Rotary_EWHRT1A_PulseMoveUnitData As Single = 0.013020833 
    ''' <summary>
    ''' Among the rotary models, 3A and 10A share a value, as do 5A and 20A, and 40A and 60A.
    ''' </summary>
    Public Const Rotary_EWHRT3A_PulseMoveUnitData As Single = 0.005113636 
    Public Const Rotary_EWHRT5A_PulseMoveUnitData As Single = 0.00234375 
    Public Const Rotary_EWHRT10A_PulseMoveUnitData As Single = 0.005113636 
    Public Const Rotary_EWHRT20A_PulseMoveUnitData As Single = 0.00234375 
    Public Const Rotary_EWHRT40A_PulseMoveUnitData As Single = 0.0020089287 
    Public Const Rotary_EWHRT60A_PulseMoveUnitData As Single = 0.0020089287 
End Module
