''' <summary>
''' Gathers fixed constants for the user interface: dialog answer codes, relative column widths for
''' the point, parameter and zone grids of the hand and rotary variants, a scroll bar width, and
''' positions and sizes for the summary display group and its details button in point and zone
''' views.
''' </summary>
Module 定数
    ''' <summary>
    ''' These equal the MsgBoxResult values Yes (6), No (7) and Cancel (2), so dialog results can be
    ''' compared against them as plain integers.
    ''' </summary>
    Public Const Qes_Yes As Integer = 6
    Public Const Qes_No As Integer = 7
    Public Const Qes_Cancel As Integer = 2

    ''' <summary>
    ''' Each grid's widths add up to 100, for example 8+12+14+14+13+26+13 here, and every group
    ''' below does the same, so widening one column means narrowing another to keep the total.
    ''' </summary>
    Public Const Grid_HandPNT_No_Width As Integer = 8
    Public Const Grid_HandPNT_Mode_Width As Integer = 12
    Public Const Grid_HandPNT_Iti_Width As Integer = 14
    Public Const Grid_HandPNT_Sokudo_Width As Integer = 14
    Public Const Grid_HandPNT_Tikara_Width As Integer = 13
    Public Const Grid_HandPNT_Comment_Width As Integer = 26
    Public Const Grid_HandPNT_Teach_Width As Integer = 13

    Public Const Grid_HandPRM_No_Width As Integer = 8
    Public Const Grid_HandPRM_Atai_Width As Integer = 10
    Public Const Grid_HandPRM_Hanni_Width As Integer = 29
    Public Const Grid_HandPRM_Tanni_Width As Integer = 13
    Public Const Grid_HandPRM_Syokiti_Width As Integer = 9
    Public Const Grid_HandPRM_Comment_Width As Integer = 31

    Public Const Grid_HandZON_No_Width As Integer = 8
    Public Const Grid_HandZON_Zone1_Width As Integer = 20
    Public Const Grid_HandZON_Zone2_Width As Integer = 20
    Public Const Grid_HandZON_Comment_Width As Integer = 26
    Public Const Grid_HandZON_Teach1_Width As Integer = 13
    Public Const Grid_HandZON_Teach2_Width As Integer = 13

    Public Const Grid_RotaryPNT_No_Width As Integer = 8
    Public Const Grid_RotaryPNT_Mode_Width As Integer = 19
    Public Const Grid_RotaryPNT_Iti_Width As Integer = 24
    Public Const Grid_RotaryPNT_Sokudo_Width As Integer = 13
    Public Const Grid_RotaryPNT_Comment_Width As Integer = 23
    Public Const Grid_RotaryPNT_Teach_Width As Integer = 13

    Public Const Grid_RotaryPRM_No_Width As Integer = 8
    Public Const Grid_RotaryPRM_Atai_Width As Integer = 10
    Public Const Grid_RotaryPRM_Hanni_Width As Integer = 29
    Public Const Grid_RotaryPRM_Tanni_Width As Integer = 13
    Public Const Grid_RotaryPRM_Syokiti_Width As Integer = 9
    Public Const Grid_RotaryPRM_Comment_Width As Integer = 31

    Public Const Grid_RotaryZON_No_Width As Integer = 8
    Public Const Grid_RotaryZON_Zone1_Width As Integer = 20
    Public Const Grid_RotaryZON_Zone2_Width As Integer = 20
    Public Const Grid_RotaryZON_Comment_Width As Integer = 26
    Public Const Grid_RotaryZON_Teach1_Width As Integer = 13
    Public Const Grid_RotaryZON_Teach2_Width As Integer = 13

    Public Const Grid_ScrollBarWidth As Integer = 19

    ''' <summary>
    ''' Width plus X puts the group's right edge at 700 in point view, against 300+360 = 660 in zone
    ''' view.
    ''' </summary>
    Public Const TotalDisplayGroupSizeWidthPoint As Integer = 120
    Public Const TotalDisplayGroupLocationXPoint As Integer = 580
    Public Const DetailsDisplayButtonLocationXPoint As Integer = 14

    ''' <summary>
    ''' Zone view uses a wider group that starts further left than in point view, with its details
    ''' button at X 266 instead of 14.
    ''' </summary>
    Public Const TotalDisplayGroupSizeWidthZone As Integer = 360
    Public Const TotalDisplayGroupLocationXZone As Integer = 300
    Public Const DetailsDisplayButtonLocationXZone As Integer = 266
End Module
