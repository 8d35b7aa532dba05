#Region "通信用"

'''----------------------------------------------------------------------------------------------------
'''概　要：コマンド文字列
'''---------------------------------------------------------------------------------------------------- 
''' <summary>
''' Members have no explicit values, so each value is its position; inserting a member
''' shifts every later value.
''' </summary>
Friend Enum AllCommand
    ORG
    MOVP
    VER
    READ_ERR
    INIT_ERR
    INIT_ORG
    READ_PNT
    READ_PRM
    READ_ZON
    VERIFICATION

    WRITE_PNT
    WRITE_PRM
    WRITE_ZON

    INIT_PNT
    INIT_PRM_ShortCut
    INIT_PRM_Menu
    INIT_PRM_NoQuestion
    INIT_ZON

    READ_FIRST
    SERVO
    SERVO_OFF
    ACTIVE_CHANGE
    COUNTER_CLEAR
    ALARM_CLEAR
    PRS
    QPRS
    BRK

    QPRM0       'フリーハンドベンドのときにエンコーダの読込速度が必要なため追加
    QPRM13      'フリーハンドベンドのときにエンコーダの読込速度が必要なため追加
    QBRK        'フリーハンドベンドのときにエンコーダの読込速度が必要なため追加

    GMAX        '原点が出た状態でのGMAXを調査する
    GMIN        '原点が出た状態でのGMINを調査する

    WRITE_PRM_SIZE_DETECT_AFTER_ORG
    WRITE_PRM_SIZE_DETECT_NO_ORG
    WRITE_PRM_SIZE_DETECT_DATA_SEND
    WRITE_PRM_SIZE_DETECT_POSSIBLE
    WRITE_PRM_SIZE_DETECT_INPOSSIBLE

    X_PLUS      '無手順で正回転
    X_MINUS     '無手順で逆回転
    XINC        '無手順でインクレ
    XDEC        '無手順でデクレ

    WRITE_PRM_OriginShift
    DIRECT_TEACH
    TEACH1
    TEACH2
    TEACH3
    AFTER_TEACH_ORG
    AFTER_TEACH_OriginShift
    INPUT_NUMBER_AFTER_SET_OriginShift
    AFTER_DIRECT_TEACH_SRVO_ON

    POS
    READ_DIO
    POS_AND_READ_DIO

    COM_SET
    TYPE_CHANGE
    TYPE_LIMIT_CHANGE

    NORMAL
    FREE


End Enum

'''----------------------------------------------------------------------------------------------------
'''概　要：受信結果判定用 列挙体
'''---------------------------------------------------------------------------------------------------- 
''' <summary>
''' Values follow member order as in AllCommand, but the two lists do not share numbers: VER
''' is 2 in AllCommand and 0 here.
''' </summary>
Friend Enum AllCommandReceive
    VER
    CHECK_ORG
    READ_ERR
    READ_PNT
    READ_PRM
    READ_ZON
    READ_ACTNO
    READ_DIO

    VERIFICATION_PNT
    VERIFICATION_PRM
    VERIFICATION_ZON

    PRS
    QPRS
    BRK
    QBRK
    QPRM0
    QPRM13
    QSERVO
    GMAX
    GMIN

    SIZECHECK
    INIT_PNT_CHECK
    WRITE_PRM_OriginShift
    TEACH
    AFTER_TEACH_POS
    AFTER_TEACH_ORG
    POS

    PALSE_JADGE
End Enum

'''----------------------------------------------------------------------------------------------------
'''概　要：Different用 列挙体
'''---------------------------------------------------------------------------------------------------- 
''' <summary>
''' Num (7) counts the states before it.
''' </summary>
Friend Enum DifferentInitData
    Non
    Start
    Init
    Change
    Stay
    InitEnd
    ScreenReturn
    Num
End Enum

''' <summary>
''' Num (4) counts the states before it.
''' </summary>
Friend Enum DifferentTypeData
    Non
    Change
    Start
    Stay
    Num
End Enum

#End Region

#Region "ポイント"
'''----------------------------------------------------------------------------------------------------
'''概　要：ポイントデータEditGrid用 列挙体
'''---------------------------------------------------------------------------------------------------- 
''' <summary>
''' Implicit values are grid column indexes from 0; Num (7) is the column count.
''' </summary>
Friend Enum Hand_PNT_Col
    PNT_No
    Mode
    Iti
    Sokudo
    Tikara
    Comment
    Teach
    Num
End Enum

''' <summary>
''' Same as Hand_PNT_Col without Tikara, so Comment and Teach fall one column earlier (4 and
''' 5 instead of 5 and 6) and Num is 6, not 7.
''' </summary>
Friend Enum Rotary_PNT_Col
    PNT_No
    Mode
    Iti
    Sokudo
    Comment
    Teach
    Num
End Enum

#End Region


#Region "パラメータ"

''' <summary>
''' Column indexes 0 to 5; Num (6) is the column count.
''' </summary>
Friend Enum PRM_Col
    PRM_No
    InputData
    InputRange
    Unit
    InitialData
    Explanation
    Num
End Enum

''================================================================================
''PRM_上限下限データ.vb
''上限下限範囲の構造体を作成している
''================================================================================
Friend Module PRM上限下限データ


#Region "Pluse機"
    '''----------------------------------------------------------------------------------------------------
    '''概　要：最大値最小値
    ''''InpuData''
    '''---------------------------------------------------------------------------------------------------- 
    '### PRM パラメータの限界値
    Public Hand_PRM_PointTypeActuatorType_Min As Integer
    ''' <summary>
    ''' Module fields start at 0 until assigned, so a limit read before it is set is 0.
    ''' </summary>
    Public Hand_PRM_PointTypeLimitPlus_Min As Integer
    Public Hand_PRM_PointTypeLimitMinus_Min As Integer
    Public Hand_PRM_PointTypeAcceration_Min As Integer
    Public Hand_PRM_PointTypeOrgDirection_Min As Integer
    Public Hand_PRM_PointTypePushSpeed_Min As Integer
    Public Hand_PRM_PointTypeLowSpeedDistance_Min As Integer
    Public Hand_PRM_PointTypeLimitWidth_Min As Integer
    Public Hand_PRM_PointTypeOrgSpeed_Min As Integer
    Public Hand_PRM_PointTypeLanguage_Min As Integer
    Public Hand_PRM_PointTypeTeachSpeed_Min As Integer
    Public Hand_PRM_PointTypeTeachActUnit_Min As Integer
    Public Hand_PRM_PointTypeTeachPower_Min As Integer
    Public Hand_PRM_PointTypeMaxSpeed As Integer
    Public Hand_PRM_PointTypeSamplePositionMax_Min As Integer
    Public Hand_PRM_PointTypeSamplePositionMin_Min As Integer
    Public Hand_PRM_PointTypeSizeFunction_Min As Integer
    Public Hand_PRM_PointTypeOrgShiftPosition_Min As Integer
    Public Hand_PRM_PointTypeOrgShiftSpeed_Min As Integer

#End Region


End Module


Friend Module Message
    '-------------------------------------------------------------------------------------------------------------------------------------------------
    ' 適用変数 : tuusin_error     (対象 : フォーム[F_PRM変更(グリッド)])
    ' 内      容 : 通信エラーかどうかを調べるための変数
    ' 適用日付 : 2011.6.11
    '-------------------------------------------------------------------------------------------------------------------------------------------------
    Public tuusin_error As Boolean

End Module


'PRM
''' <summary>
''' Values are parameter slot numbers with gaps (3, 6 and 11 to 21 among others are not
''' listed). Num is 37, one past the highest slot 36, so anything sized by Num has 37
''' entries though only 19 are named.
''' </summary>
Friend Enum Hand_PRM_PointType_No
    ''2015.10.06
    ''カタログ機
    ActuatorType = 0                'メーカー不明項目
    LimitPlus = 1
    LimitMinus = 2
    Acceration = 4
    OrgDirection = 5
    PushSpeed = 7                   'メーカー不明項目
    LowSpeedDistance = 8            'メーカー不明項目
    LimitWidth = 9                  'メーカー不明項目
    OrgSpeed = 10
    Language = 22                   '記事記述「EW-TAH015」
    TeachSpeed = 24
    TeachActUnit = 25
    TeachPower = 26
    MaxSpeed = 30
    SamplePositionMax = 31
    SamplePositionMin = 32
    SizeFunction = 33
    OrgShiftPosition = 35           'メーカー不明項目
    OrgShiftSpeed = 36
    Num = 37
End Enum

''' <summary>
''' Implicit values 0 to 18 follow the member order of Hand_PRM_PointType_No, so the n-th
''' member here matches the n-th slot there. A new slot has to go in at the same place in
''' both enums; Num here (19) is the count.
''' </summary>
Friend Enum Hand_PRM_PointType_Title
    ''2015.10.06
    ''カタログ機
    ActuatorType            'メーカー不明項目
    LimitPlus
    LimitMinus
    Acceration
    OrgDirection
    PushSpeed                 'メーカー不明項目
    LowSpeedDistance          'メーカー不明項目
    LimitWidth                'メーカー不明項目
    OrgSpeed
    Language                  '記事記述「EW-TAH015」
    TeachSpeed
    TeachActUnit
    TeachPower
    MaxSpeed
    SamplePositionMax
    SamplePositionMin
    SizeFunction
    OrgShiftPosition           'メーカー不明項目
    OrgShiftSpeed
    Num
End Enum


''' <summary>
''' Slot numbers with gaps; Num is 54, one past InposTime (53), not the count of eleven
''' entries.
''' </summary>
Friend Enum Hand_PRM_PulseType_No
    ''2015.10.06
    ActuatorType = 0                    '0車種
    OrgDirection = 5                    '13蓋がある方向
    OrgSpeed = 10                       '17初速
    Language = 22                       '97言語
    OrgShiftPosition = 35               '100原点変位量
    OrgShiftSpeed = 36                  '101原点変位速度
    Power = 37                          '102設定出力
    InputType = 38
    InputMagnification = 39
    Servo = 43
    InposTime = 53
    Num = 54
End Enum

''' <summary>
''' Implicit values 0 to 10 in the same order as Hand_PRM_PulseType_No; Num (11) is the
''' count.
''' </summary>
Friend Enum Hand_PRM_PulseType_Title
    ''2015.10.06
    ActuatorType                        '0種類
    OrgDirection                        '1蓋がある方向
    OrgSpeed                            '2初速
    Language                            '3言語
    OrgShiftPosition                    '4原点変位量
    OrgShiftSpeed                       '5原点変位速度
    Power                               '6設定出力
    InputType
    InputMagnification
    Servo
    InposTime
    Num
End Enum

''' <summary>
''' Shares its slot numbers with Hand_PRM_PointType_No and adds Inertia (3) and Distance
''' (21); Num stays 37.
''' </summary>
Friend Enum Rotary_PRM_PointType_No
    ''2015.10.07
    ''カタログ機
    ActuatorType = 0                'ーーーー      車種カタログ
    LimitPlus = 1                   '13+ｿﾌﾄﾘﾐｯﾄ   +側ｿﾌﾄﾘﾐｯﾄ
    LimitMinus = 2                  '14-ｿﾌﾄﾘﾐｯﾄ   -側ｿﾌﾄﾘﾐｯﾄ
    Inertia = 3                     '41慣性        慣性
    Acceration = 4                  '42制御積分    制御積分
    OrgDirection = 5                '46原点方向    出ている蓋の方向
    OrgSpeed = 10                   '17初速         初速
    Distance = 21                   '20便宜移動量   便宜移動量
    Language = 22                   '22言語         言語
    TeachSpeed = 24                 '35教示速度     教示速度
    TeachActUnit = 25               '36教示単位     教示単位
    MaxSpeed = 30                   '16高速         高速速度
    OrgShiftPosition = 35           '100原点変位量
    OrgShiftSpeed = 36              '101原点変位速度
    Num = 37
End Enum

''' <summary>
''' Explicit values 0 to 13 follow the member order of Rotary_PRM_PointType_No, so from
''' OrgSpeed on, the row number differs from the slot number (OrgSpeed is row 6 but slot
''' 10).
''' </summary>
Friend Enum Rotary_PRM_PointType_Title
    ''2015.10.07
    ''カタログ機
    ActuatorType = 0                'ーーーー      車種カタログ
    LimitPlus = 1                   '13+ｿﾌﾄﾘﾐｯﾄ   +側ｿﾌﾄﾘﾐｯﾄ
    LimitMinus = 2                  '14-ｿﾌﾄﾘﾐｯﾄ   -側ｿﾌﾄﾘﾐｯﾄ
    Inertia = 3                     '41慣性        慣性
    Acceration = 4                  '42制御積分    制御積分
    OrgDirection = 5                '46原点方向    出ている蓋の方向
    OrgSpeed = 6                   '17初速         初速
    Distance = 7                   '20便宜移動量   便宜移動量
    Language = 8                   '22言語         言語
    TeachSpeed = 9                 '35教示速度     教示速度
    TeachActUnit = 10               '36教示単位     教示単位
    MaxSpeed = 11                   '16高速         高速速度
    OrgShiftPosition = 12           '100原点変位量
    OrgShiftSpeed = 13              '101原点変位速度
    Num = 14
End Enum

''' <summary>
''' Slot 4 is Acceration here, while Hand_PRM_PulseType_No has no slot 4 and has Power at 37
''' instead, so the two pulse lists do not line up.
''' </summary>
Friend Enum Rotary_PRM_PulseType_No
    ''2015.10.07
    ''カタログ機
    ActuatorType = 0
    Acceration = 4
    OrgDirection = 5
    OrgSpeed = 10
    Language = 22
    OrgShiftPosition = 35           '100原点変位量
    OrgShiftSpeed = 36              '101原点変位速度
    InputType = 38                  'ーーーー      入力タイプ
    InputMagnification = 39         'ーーーー      入力倍率
    Servo = 43                      'ーーーー      サーボの設定
    InposTime = 53                  '位置決め時間
    Num = 54
End Enum

''' <summary>
''' Rows 0 to 10 in the same order as Rotary_PRM_PulseType_No; Num (11) is the count.
''' </summary>
Friend Enum Rotary_PRM_PulseType_Title
    ''2015.10.07
    ActuatorType = 0
    Acceration = 1
    OrgDirection = 2
    OrgSpeed = 3
    Language = 4
    OrgShiftPosition = 5             '100原点変位量
    OrgShiftSpeed = 6               '101原点変位速度
    InputType = 7                   'ーーーー      入力タイプ
    InputMagnification = 8          'ーーーー      入力倍率
    Servo = 9                       'ーーーー      サーボの設定
    InposTime = 10                  '位置決め時間
    Num = 11
End Enum

#End Region


#Region "ゾーン"

'''----------------------------------------------------------------------------------------------------
'''概　要：ゾーンデータEditGrid用 列挙体
'''---------------------------------------------------------------------------------------------------- 
''' <summary>
''' Two data columns and two teach columns; Num (6) is the column count.
''' </summary>
Friend Enum ZON_Col
    ZON_No
    InputData1
    InputData2
    Comment
    Teach1
    Teach2
    Num
End Enum

#End Region


#Region "IO"


''' <summary>
''' Each value is a position, not the input number: InputN sits at N + 3. Num (13) is one
''' past Input9, so the range from Input0 up to Num covers all ten inputs, while starting at
''' 0 would also take positions 0 to 2.
''' </summary>
Friend Enum IO_InputPosition
    Input0 = 3
    Input1 = 4
    Input2 = 5
    Input3 = 6
    Input4 = 7
    Input5 = 8
    Input6 = 9
    Input7 = 10
    Input8 = 11
    Input9 = 12
    Num = 13
End Enum

''' <summary>
''' OutputN sits at N + 4, one later than the inputs; Num (9) is one past Output4, so from
''' Output0 up to Num covers five outputs.
''' </summary>
Friend Enum IO_OutputPosition
    Output0 = 4
    Output1 = 5
    Output2 = 6
    Output3 = 7
    Output4 = 8
    Num = 9
End Enum

#End Region


#Region "スライダー"

'Slider_ActNo
''' <summary>
''' Codes run 29 to 33 and Num becomes 34, one past the last code rather than the five
''' models.
''' </summary>
Friend Enum Slider_ActNo
    EWM5 = 29                   '「New EWM5」
    EWM5SA20 = 30               '「New EWM5SA20」
    EWM5SA40 = 31               '「New EWM5SA40」
    EWM5HA20 = 32               '「New EWM5HA20」
    EWM5HA40 = 33               '「New EWM5HA40」
    Num
End Enum

#End Region


#Region "回転"

'Rotary_ActNo
''' <summary>
''' Each value is a character code: Asc("1") is 49 and Asc("=") is 61, so the codes jump
''' from 50 to 61 between EWHRT1 and EWHRT3. Num takes the next value after EWHRT60
''' (Asc("B") is 66), so Num is 67, not a count of models.
''' </summary>
Friend Enum Rotary_ActNo
    EWHRT = Asc("1")             '「New EWHRT」
    EWHRT1 = Asc("2")            '「New EWHRT1」
    EWHRT3 = Asc("=")            '「New EWHRT3」
    EWHRT5 = Asc(">")            '「New EWHRT5」
    EWHRT10 = Asc("?")           '「New EWHRT10」
    EWHRT20 = Asc("@")           '「New EWHRT20」
    EWHRT40 = Asc("A")           '「New EWHRT40」
    EWHRT60 = Asc("B")           '「New EWHRT60」
    Num
End Enum

#End Region


#Region "ハンドモジュール"

'Hand_ActNo
''' <summary>
''' Character codes S through Z run 83 to 90 with no gaps, so Num becomes 91 and is not a
''' count.
''' </summary>
Friend Enum Hand_ActNo
    EWHA = Asc("S")
    EWHA12A = Asc("T")
    EWHA24A = Asc("U")
    EWHA36A = Asc("V")
    EWHA6H = Asc("W")
    EWHA12H = Asc("X")
    EWHA24H = Asc("Y")
    EWHA36H = Asc("Z")
    Num
End Enum

#End Region
