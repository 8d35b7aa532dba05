''' <summary>
''' Holds shared state for controller communication and the verification screens as module-level
''' fields the whole program can see. This includes fixed send and receive byte buffers, selection
''' and type flags, transmit timing constants, and string tables that keep displayed and read-back
''' values side by side for points, parameters and zones.
''' </summary>
Module データ
    Public Special_Version As Boolean
    Public Const MaxComPort As Integer = 100
    Public SendDataNumber As Integer = 80
    Public RendDataNumber As Integer = 1000
    ''' <summary>
    ''' Visual Basic sizes arrays by upper bound, so SendData has 81 bytes (0 to 80) and RendData
    ''' has 1001. Both are sized once from the counts' initial values, so later changes to the
    ''' counts do not resize them.
    ''' </summary>
    Public SendData(SendDataNumber) As Byte
    Public RendData(RendDataNumber) As Byte
    Public InitControl As Boolean
    Public INIT_PRM_Menu As Integer
    Public BEFORE_INIT_PRM_Menu As Integer
    Public PulseType As Boolean
    Public BRKType As Boolean
    Public PRSType As Boolean
    Public SERVOType As Boolean
    Public First_Hand_Select As Boolean = False
    Public First_Rotary_Select As Boolean = False
    Public ReceiveStrokeData As Integer
    Public Ver_Controller As String
    Public ReceiveCommandAfterTimer As Integer = 150

    '受信後、次の送信までの時間。送信データ番号に関係なく一定の時間を取る 
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '送信処理タイマー定数（タイムTICK単位は0.5mSec)  
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Const TransmitTimer_One As Integer = 2 '１データ分受信時間  
    ''' <summary>
    ''' With the 0.5 ms tick stated above, Short is 2.5 ms, Init is 200 ms and Move is 500 ms.
    ''' </summary>
    Public Const TransmitTimer_Short As Integer = 5  
    Public Const TransmitTimer_Init As Integer = 400  
    Public Const TransmitTimer_Move As Integer = 1000  
    Public Teach_Sentaku As Boolean
    Public Const TeachTimes As Integer = 3  
    Public Const LoopCheckCount_Normal As Integer = 1  
    Public Const LoopCheckCount_Error As Integer = 5  
    Public PRMNum As Integer = 64
    Public PNTNum As Integer = 64
    Public ZONNum As Integer = 4
    Public PRMNo_PRM_NO As Integer = 0
    Public PRMNo_TYPE_NO As Integer = 13
    Public PRMNo_STROKE_NO As Integer = 21
    Public Verification_DispPnt(PNTNum) As String
    Public Verification_DispPrm(PRMNum) As String
    Public Verification_DispZon(ZONNum) As String
    Public Verification_ReadPnt(PNTNum) As String
    Public Verification_ReadPrm(PRMNum) As String
    Public Verification_ReadZon(ZONNum) As String
    Public ChangeData As Boolean
    Public DifferentInitStetas As Integer
    Public DifferentCheck As Boolean
    Public DifferentTypeStetas As Integer
    Public PointPulseCheck As Boolean  
    Public PRM0TextChanged As Boolean
    Public DifferentCheckStart As Boolean
    Public SoftLaunchFirst As Boolean
End Module
