' Fixed per-model acceleration values for the hand, slider and rotary actuator models, held as
' compile-time Integer constants, plus a pair of minimum and maximum limits.
Imports System.Math

Module AccerationData
    'この値が、アクチュエータに渡されるacceration
    'Hand
    Public Const Hand_EWHA12A_AccerationData As Integer = 14000
    Public Const Hand_EWHA24A_AccerationData As Integer = 3500
    Public Const Hand_EWHA36A_AccerationData As Integer = 2400
    Public Const Hand_EWHA6H_AccerationData As Integer = 14000
    Public Const Hand_EWHA12H_AccerationData As Integer = 9000
    ''' <summary>
    ''' The 24H and 36H hand models share 3333, and the 12A and 6H models share 14000.
    ''' </summary>
    Public Const Hand_EWHA24H_AccerationData As Integer = 3333
    Public Const Hand_EWHA36H_AccerationData As Integer = 3333

    'Slider
    Public Const Slider_EWM5SA20_AccerationData As Integer = 500
    Public Const Slider_EWM5SA40_AccerationData As Integer = 500
    Public Const Slider_EWM5HA20_AccerationData As Integer = 1400
    Public Const Slider_EWM5HA40_AccerationData As Integer = 1400

    'Rotary
    Public Const Rotary_EWHRT1A_AccerationData As Integer = 360 
    ''' <summary>
    ''' Every rotary model listed takes the same value, 360, so changing one model means editing
    ''' only its own line.
    ''' </summary>
    Public Const Rotary_EWHRT3A_AccerationData As Integer = 360
    Public Const Rotary_EWHRT5A_AccerationData As Integer = 360
    Public Const Rotary_EWHRT10A_AccerationData As Integer = 360
    Public Const Rotary_EWHRT20A_AccerationData As Integer = 360
    Public Const Rotary_EWHRT40A_AccerationData As Integer = 360
    Public Const Rotary_EWHRT60A_AccerationData As Integer = 360 


    Public Const MinAccerationData As Integer = 1
    Public Const MaxAccerationData As Integer = 1000

End Module
