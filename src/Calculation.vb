''' <summary>
''' Estimates the motion time and pulse figures for a single move of a hand slider or a rotary
''' actuator, then shows them on Main_Form and, on request, in a detail message box.
''' HandSlider_CalculationTime and Rotary_CalculationTime each pick per-model constants from RoboNo,
''' build an accelerate, cruise and decelerate profile, and fall back to a profile with no cruise
''' stretch when the move is too short. Both write their results into the shared public fields, and
''' SyousaiHyouji reads them back later, so it shows whichever calculation ran last.
''' SelectKeisanButton must set the three private flags first, because they decide which message
''' SyousaiHyouji shows.
''' </summary>
Module Calculation
    ''' <summary>
    ''' Shared results, overwritten by each calculation call. The Hand Slider path uses mm, mm/s and
    ''' mm/s²; the rotary path uses degrees, revolutions per second and rad/s². Times are in seconds
    ''' and are multiplied by 1000 wherever they are shown.
    ''' </summary>
    Public TotalKyori, TotalNormalKyori, KasokuKyori, TousokuKyori, GensokuKyori, HajiKyori As Single
    Public TotalTime, KasokuTime, TousokuTime, GensokuTime, HajiTime, Kasokudo, Maxsokudo As Single
    ''' <summary>
    ''' Integer pulse figures, filled through CInt, which rounds to the nearest integer with ties to
    ''' even and throws OverflowException outside the Integer range.
    ''' </summary>
    Public PulseSokudo, PulseKasoku, PulseSuu As Integer
    ''' <summary>
    ''' These start as False until SelectKeisanButton is called, and SyousaiHyouji reads only these
    ''' flags.
    ''' </summary>
    Private KeisanButton, KisyuSelect, PulseSelect As Boolean

    '-------------------------------------------------------------------
    'ハンドスライダーの計算
    Public Sub HandSlider_CalculationTime(ByVal kyori As Single, ByVal sokudo As Single, ByVal kasoku As Single, ByVal Hkyori As Single, _
                                    ByVal Hsokudo As Single, ByVal RoboNo As Integer)
        Dim KasokuRate As Integer
        Dim PulseCompare As Single

        ' KasokuRate scales the kasoku percentage into mm/s², and PulseCompare is the mm per pulse
        ' used to turn distances and speeds into pulse counts. The "To" ranges depend on the
        ' numeric order of the Slider_ActNo members.
        Select Case RoboNo
            Case Slider_ActNo.EWM5SA20 To Slider_ActNo.EWM5SA40 'ﾊﾝﾄﾞｽﾗｲﾀﾞｰ 500 30:25mm 31:28mm 
                KasokuRate = 500
                PulseCompare = 0.00053689326
            Case Slider_ActNo.EWM5HA20 To Slider_ActNo.EWM5HA40 'ﾊﾝﾄﾞｽﾗｲﾀﾞｰ 1400 100 32:50mm 33:60mm
                KasokuRate = 1400
                PulseCompare = 0.0013422332
            Case Hand_ActNo.EWHA12A 'ｶｯﾌﾟｻﾞｰｽｼﾗｲﾄﾞﾀｲﾌﾟI 4000 50 b=2.5mm,d=1.8mm
                KasokuRate = 14000
                PulseCompare = 0.0010737865
            Case Hand_ActNo.EWHA24A 'ｶｯﾌﾟｻﾞｰｽｼﾗｲﾄﾞCS 1750 25 b=3.5mm,d=2.5mm
                KasokuRate = 3500
                PulseCompare = 0.0004930653
            Case Hand_ActNo.EWHA36A 'ｶｯﾌﾟｻﾞｰｽｼﾗｲﾄﾞCS342000 25 b=6.5mm,d=3mm
                KasokuRate = 2400
                PulseCompare = 0.00035792886
            Case Hand_ActNo.EWHA6H 'ｶｯﾌﾟｻﾞｰｽｼﾗｲﾄﾞCA25 3500 50 b=2.1mm,d=1.5mm
                KasokuRate = 14000
                PulseCompare = 0.002191401
            Case Hand_ActNo.EWHA12H 'ｶｯﾌﾟｻﾞｰｽｼﾗｲﾄﾞCA30 4500 25 b=2.8mm,d=2mm
                KasokuRate = 9000
                PulseCompare = 0.00065449846
            Case Hand_ActNo.EWHA24H 'ｶｯﾌﾟｻﾞｰｽｼﾗｲﾄﾞCA35 2500 25 b=4.2mm,d=3mm
                KasokuRate = 3333
                PulseCompare = 0.00032724923
            Case Hand_ActNo.EWHA36H 'ｶｯﾌﾟｻﾞｰｽｼﾗｲﾄﾞCA40 1250 25 b=7.0mm,d=5mm
                KasokuRate = 3333
                PulseCompare = 0.00021475731
            ' Any other RoboNo gets the same pair of values as EWHA12A.
            Case Else
                KasokuRate = 14000
                PulseCompare = 0.0010737865
        End Select
        ' Only the size of the move counts, as in the rotary calculation.
        TotalKyori = Math.Abs(kyori)
        Maxsokudo = sokudo
        ' kasoku acts as a percentage, so kasoku = 100 with KasokuRate 500 gives 500 mm/s².
        Kasokudo = kasoku * KasokuRate / 100

        '高速モード
        If Hkyori = 0 And Hsokudo = 0 Then

            ' With no slow approach, the whole distance gets a symmetric trapezoid. Example:
            ' distance 100, speed 200, Kasokudo 500 gives KasokuTime 0.4 s, 40 mm each to
            ' accelerate and decelerate, 20 mm cruising in 0.1 s, and a total of 0.9 s.
            TotalNormalKyori = TotalKyori

            KasokuTime = Maxsokudo / Kasokudo
            GensokuTime = KasokuTime
            '距離 S=t*V*1/2
            KasokuKyori = KasokuTime * Maxsokudo / 2
            GensokuKyori = KasokuTime * Maxsokudo / 2
            '等速距離
            TousokuKyori = TotalNormalKyori - KasokuKyori - GensokuKyori
            TousokuTime = TousokuKyori / Maxsokudo
            TotalTime = TousokuTime + KasokuTime + GensokuTime
            ' If the speed can't be reached, the profile becomes a triangle with each half
            ' covering half the distance. Example: distance 50 with the numbers above gives cruise
            ' −30, then KasokuTime √0.1 ≈ 0.316 s, peak about 158 mm/s, cruise 0, and a total of
            ' about 0.632 s.
            If TousokuKyori < 0 Then
                '距離 S=t*V*1/2 
                KasokuKyori = TotalNormalKyori / 2
                '時間 t=√(2S/V)
                KasokuTime = Math.Sqrt(2 * KasokuKyori / Kasokudo)
                GensokuTime = KasokuTime
                '最高速度
                Maxsokudo = Kasokudo * KasokuTime
                '距離 S=t*V*1/2
                KasokuKyori = KasokuTime * Maxsokudo / 2
                GensokuKyori = KasokuTime * Maxsokudo / 2
                '等速距離
                TousokuKyori = TotalNormalKyori - KasokuKyori - GensokuKyori
                TousokuTime = TousokuKyori / Maxsokudo
                TotalTime = TousokuTime + KasokuTime + GensokuTime
            End If
            ' Pulse figures are set only in this branch. In the slow-approach branch the fields
            ' keep whatever an earlier call left.
            PulseSuu = CInt(TotalNormalKyori / PulseCompare)
            PulseSokudo = CInt(Maxsokudo / PulseCompare)
            PulseKasoku = CInt(Kasokudo / PulseCompare / 1000)

            '低速モード
        Else

            '通常距離
            TotalNormalKyori = TotalKyori - Hkyori
            ' Lets the UI handle pending messages mid-calculation; anything that runs then sees
            ' the shared fields partly updated.
            My.Application.DoEvents()

            '時間 t=V/Kr
            KasokuTime = Maxsokudo / Kasokudo
            ' Deceleration stops at the approach speed Hsokudo, not at zero. The last Hkyori of
            ' the move is then covered at Hsokudo and counted as HajiTime.
            GensokuTime = (Maxsokudo - Hsokudo) / Kasokudo
            '加速距離 S= t*V*1/2
            KasokuKyori = KasokuTime * Maxsokudo / 2
            '減速距離 S=t*(Va+Vb)*(1/2)
            GensokuKyori = (Maxsokudo + Hsokudo) * GensokuTime / 2
            '等速距離
            TousokuKyori = TotalNormalKyori - KasokuKyori - GensokuKyori
            TousokuTime = TousokuKyori / Maxsokudo
            HajiKyori = Hkyori
            ' Dividing by Hsokudo means this branch needs a nonzero Hsokudo; this branch is
            ' reached whenever Hkyori or Hsokudo is nonzero.
            HajiTime = Hkyori / Hsokudo
            TotalTime = TousokuTime + KasokuTime + GensokuTime + HajiTime

            ' The move is too short to reach Maxsokudo. GensokuTime2 and Distance are the time and
            ' distance needed to go from rest up to Hsokudo at Kasokudo.
            If TousokuKyori < 0 Then
                '時間 t=ta+tb a=加速 b=減速
                Dim GensokuTime2, KasokuTime2, TotalTime2, Distance As Single
                '時間 tb=ta/K
                GensokuTime2 = Hsokudo / Kasokudo
                '距離 Sb= tb*Vb/2
                Distance = GensokuTime2 * Hsokudo / 2
                ' Rising from 0 to Va and falling from Va to Vb covers (2Va² − Vb²)/2K, so Va² =
                ' K·(normal distance + Distance), and TotalTime2 holds that distance sum. Example:
                ' K 500, Hsokudo 50 gives Distance 2.5; normal distance 20 then gives KasokuTime ≈
                ' 0.212 s, GensokuTime ≈ 0.112 s, peak ≈ 106 mm/s, 11.25 mm up and 8.75 mm down.
                If Distance <= TotalNormalKyori Then
                    '距離 S=Sa+Sb
                    TotalTime2 = TotalNormalKyori + Distance
                    '時間 t=2√(S/2K)
                    KasokuTime2 = Math.Sqrt(4 * TotalTime2 / Kasokudo)
                    ' Halving √(4S/K) leaves √(S/K), which is the acceleration time Va/K.
                    KasokuTime = KasokuTime2 / 2
                    '時間 ta=tA+tb
                    GensokuTime = KasokuTime - GensokuTime2
                    '最高速度 va=K*ta
                    Maxsokudo = Kasokudo * KasokuTime
                    '加速距離 Sa= ta*Va/2
                    KasokuKyori = KasokuTime * Maxsokudo / 2
                    '減速距離 S=Sa-Sb
                    GensokuKyori = KasokuKyori - Distance
                    TousokuKyori = 0
                    TousokuTime = 0
                    HajiKyori = Hkyori
                    HajiTime = HajiKyori / Hsokudo
                    TotalTime = TousokuTime + KasokuTime + GensokuTime + HajiTime
                Else
                    '加速時間 t=√(2S/K)
                    KasokuTime = Math.Sqrt(2 * TotalNormalKyori / Kasokudo)
                    '減速時間
                    GensokuTime = 0
                    '最高速度
                    Maxsokudo = Kasokudo * KasokuTime
                    '加速距離
                    KasokuKyori = TotalNormalKyori
                    '減速距離
                    GensokuKyori = 0
                    ' Even reaching Hsokudo from rest needs more than the normal distance. The
                    ' whole normal stretch is then pure acceleration, peaking at √(2·K·S), which
                    ' is below Hsokudo, and HajiTime is still timed at Hsokudo.
                    TousokuKyori = 0
                    TousokuTime = 0
                    HajiKyori = Hkyori
                    HajiTime = HajiKyori / Hsokudo
                    TotalTime = TousokuTime + KasokuTime + GensokuTime + HajiTime
                End If
            End If
        End If

        ' The time box shows milliseconds with one decimal. The pulse boxes take the Integer
        ' fields through implicit conversion to text.
        Main_Form.TotalTimeTextBox.Text = Format(TotalTime * 1000, "##0.0")
        Main_Form.PulseTotalTextBox.Text = PulseSuu
        Main_Form.PulseSpeedTextBox.Text = PulseSokudo
        Main_Form.PulseRateTextBox.Text = PulseKasoku
    End Sub

    '--------------------------------------------------------------------
    Public Sub Rotary_CalculationTime(ByVal kyori As Single, ByVal sokudo As Single, ByVal kasoku As Single, ByVal inatia As Integer, ByVal RoboNo As Integer)
        Dim inatia2, r, k, KasokuBase, KasokuRoot As Single
        Dim Pulse, Kyori_Kaiten As Single
        ' Rotary distance is in degrees and speed in revolutions per second, so 360 appears
        ' wherever the two meet. Only the size of the move counts.
        TotalKyori = Math.Abs(kyori)

        ' sokudo and kasoku act as percentages of each model's base values. The tuple r, k,
        ' Kyori_Kaiten and Pulse sets the base acceleration, the peak speed and the degrees per
        ' pulse.
        Select Case RoboNo
            Case Rotary_ActNo.EWHRT1, Rotary_ActNo.EWHRT10 To Rotary_ActNo.EWHRT60 'ﾛｰﾀﾘｰ ﾓｰﾀｰ
                Select Case RoboNo
                    Case Rotary_ActNo.EWHRT1
                        r = 42
                        k = 6 / 1000
                        Kyori_Kaiten = 1 / 2 '1/2 回転
                        Pulse = 0.013020833
                    Case Rotary_ActNo.EWHRT10
                        r = 3.13
                        k = 1.88 / 1000
                        Kyori_Kaiten = 1.5 '1.5 回転
                        Pulse = 0.005113636
                    Case Rotary_ActNo.EWHRT20
                        r = 1.25
                        k = 4.76 / 1000
                        Kyori_Kaiten = 2 ' 2 回転
                        Pulse = 0.00234375
                    Case Rotary_ActNo.EWHRT40
                        r = 0.52
                        k = 13.8 / 1000
                        Kyori_Kaiten = 1 / 5 ' 1/5 回転
                        ' inatia is ByVal, so this scaling affects only this call and the caller's
                        ' value stays the same; the Integer product can overflow for large
                        ' inertia.
                        inatia = inatia * 1000
                        Pulse = 0.0020089287
                    Case Rotary_ActNo.EWHRT60
                        r = 0.52
                        k = 13.8 / 1000
                        Kyori_Kaiten = 1 / 5 ' 1/5 回転
                        inatia = inatia * 1000
                        Pulse = 0.0020089287
                    Case Else
                        r = 1.25
                        k = 4.76 / 1000
                        Kyori_Kaiten = 2 ' 2 回転
                        Pulse = 0.00234375
                End Select
                ' Base acceleration falls as the scaled inertia grows. For example, r 1.25, k
                ' 0.00476 and inatia 0 give about 210.
                KasokuBase = 1 / (r * inatia / 1000000 + k)
                KasokuRoot = Math.Sqrt(565.4866776461628 / ((Kyori_Kaiten + 1) * KasokuBase * 360))
                '最大速度
                Maxsokudo = KasokuBase * (KasokuRoot / 6.283185307179586) * sokudo / 100
                Kasokudo = KasokuBase * kasoku / 100
                '加速時間 
                KasokuTime = KasokuRoot * (100 / kasoku) * (sokudo / 100)
                ' Deceleration mirrors acceleration, so the two ramps together cover 360·Vmax·ta
                ' degrees. Example: Vmax 2 rps, ta 0.05 s and 180° gives 36° of ramps, 144° at
                ' 720°/s in 0.2 s, and a total of 0.3 s.
                GensokuTime = KasokuTime
                'トータル時間 
                TotalTime = (TotalKyori - 360 * Maxsokudo * KasokuTime) / (Maxsokudo * 360) + KasokuTime + GensokuTime
                '等速時間 
                TousokuTime = TotalTime - KasokuTime - GensokuTime
                KasokuKyori = KasokuTime * Maxsokudo * 360 / 2
                GensokuKyori = KasokuKyori
                TousokuKyori = TotalKyori - KasokuKyori - GensokuKyori

            Case Rotary_ActNo.EWHRT3 'AC サーボモーター
                Pulse = 0.005113636
                ' VB's "/" divides as floating point, so inatia 500 becomes 0.5 rather than 0.
                inatia2 = inatia / 1000
                '加速時間
                KasokuTime = (0.075 * inatia2 + 0.025) * sokudo / kasoku
                GensokuTime = KasokuTime
                '最大速度 
                Maxsokudo = 1 / (0.3 * inatia2 + 0.3) * sokudo / 100
                ' 2π turns revolutions per second into rad/s, so Kasokudo comes out in rad/s²,
                ' matching the units shown in SyousaiHyouji.
                Kasokudo = 6.283185307179586 * Maxsokudo / KasokuTime
                ' A negative result here means the ramps alone exceed the move, which the check
                ' after the Select handles.
                TousokuTime = (TotalKyori - (360 * Maxsokudo * KasokuTime)) / (360 * Maxsokudo)
                TotalTime = TousokuTime + KasokuTime + GensokuTime
                KasokuKyori = KasokuTime * Maxsokudo * 360 / 2
                GensokuKyori = KasokuKyori
                TousokuKyori = TotalKyori - KasokuKyori - GensokuKyori
                KasokuBase = Kasokudo

            Case Rotary_ActNo.EWHRT5
                Pulse = 0.00234375
                inatia2 = inatia / 1000
                '加速時間
                KasokuTime = (inatia2 / 30 + 0.05) * sokudo / kasoku
                GensokuTime = KasokuTime
                '最大速度 
                Maxsokudo = 3 / (0.4 * inatia2 + 1.8) * sokudo / 100
                Kasokudo = 6.283185307179586 * Maxsokudo / KasokuTime
                TousokuTime = (TotalKyori - (360 * Maxsokudo * KasokuTime)) / (360 * Maxsokudo)
                TotalTime = TousokuTime + KasokuTime + GensokuTime
                KasokuKyori = KasokuTime * Maxsokudo * 360 / 2
                GensokuKyori = KasokuKyori
                TousokuKyori = TotalKyori - KasokuKyori - GensokuKyori
        End Select

        ' Short moves get a triangular profile that splits TotalKyori evenly between acceleration
        ' and deceleration, with no cruise. Each model group keeps its own peak-speed expression.
        If TousokuTime < 0 Then
            Select Case RoboNo
                Case Rotary_ActNo.EWHRT3, Rotary_ActNo.EWHRT5
                    KasokuKyori = TotalKyori / 2
                    GensokuKyori = KasokuKyori
                    TousokuKyori = TotalKyori - KasokuKyori - GensokuKyori
                    Maxsokudo = Math.Sqrt(TotalKyori * Kasokudo / 2261.946710584651)
                    KasokuTime = Math.Sqrt(3.141592653589793 * TotalKyori / (Kasokudo * 180))
                    GensokuTime = KasokuTime
                    TousokuTime = 0
                    TotalTime = KasokuTime + GensokuTime + TousokuTime
                Case Else
                    KasokuKyori = TotalKyori / 2
                    GensokuKyori = KasokuKyori
                    TousokuKyori = TotalKyori - KasokuKyori - GensokuKyori
                    Maxsokudo = Math.Sqrt(2 * TotalKyori / 2 * (KasokuBase * kasoku / 100 / 2261.946710584651))
                    KasokuTime = Math.Sqrt(6.283185307179586 * TotalKyori / (Kasokudo * 360))
                    GensokuTime = KasokuTime
                    TousokuTime = 0
                    TotalTime = KasokuTime + GensokuTime + TousokuTime
            End Select
        End If

        ' This sum is rebuilt from the three parts, which by construction add up to TotalKyori.
        TotalNormalKyori = KasokuKyori + TousokuKyori + GensokuKyori
        ' Pulse is degrees per pulse. For example, 90° with Pulse 0.00234375 gives 38400 pulses.
        PulseSuu = CInt(TotalNormalKyori / Pulse)
        PulseSokudo = CInt(Maxsokudo * 360 / Pulse)
        ' 360/2π turns rad/s² back into degrees per s²; dividing by Pulse gives pulses/s², and
        ' dividing by 1000 gives the p/s/ms shown in the details.
        PulseKasoku = CInt(Kasokudo * 360 / 6.283185307179586 / Pulse / 1000)

        Main_Form.TotalTimeTextBox.Text = Format(TotalTime * 1000, "##0.0")
        Main_Form.PulseTotalTextBox.Text = PulseSuu
        Main_Form.PulseSpeedTextBox.Text = PulseSokudo
        Main_Form.PulseRateTextBox.Text = PulseKasoku
    End Sub

    ''' <summary>
    ''' Only the total-time box is cleared, and the pulse boxes and shared fields keep their values.
    ''' </summary>
    Public Sub CalculationTimeClear()

        Main_Form.TotalTimeTextBox.Text = ""


    End Sub

    ''' <summary>
    ''' Call this before SyousaiHyouji. The three flags pick whether pulse lines are shown, whether
    ''' the units are linear or angular, and whether gripping time is listed.
    ''' </summary>
    Public Sub SelectKeisanButton(ByVal KeiasnBoolData As Boolean, ByVal KisyunBoolData As Boolean, ByVal PulseBoolData As Boolean)

        KeisanButton = KeiasnBoolData
        KisyuSelect = KisyunBoolData
        PulseSelect = PulseBoolData

    End Sub

    'リニアモータースライダーの詳細表示
    'ロータリー種別の詳細表示

    Public Sub SyousaiHyouji()

        ' PulseSelect adds the three pulse lines. KisyuSelect chooses mm-based labels when True
        ' and degree and rps labels when False.
        If PulseSelect = True Then
            If KisyuSelect = True Then
                MsgBox("period of acceleration       : " & Format(KasokuTime * 1000, "##0.000") & " (ms)" & vbCrLf & _
                 "period of constant speed  : " & Format(TousokuTime * 1000, "##0.000") & " (ms)" & vbCrLf & _
                 "period of deceleration       : " & Format(GensokuTime * 1000, "##0.000") & " (ms)" & vbCrLf & _
                 "total time in motion         : " & Format(TotalTime * 1000, "##0.000") & " (ms)" & vbCrLf & vbCrLf & _
                 "acceleration distance        : " & Format(KasokuKyori, "##0.000") & " (mm)" & vbCrLf & _
                 "constant speed distance    : " & Format(TousokuKyori, "##0.000") & " (mm)" & vbCrLf & _
                 "deceleration distance        : " & Format(GensokuKyori, "##0.000") & " (mm)" & vbCrLf & vbCrLf & _
                 "maximum speed                : " & Format(Maxsokudo, "##0.000") & " (mm/s)" & vbCrLf & _
                 "maximum acceleration       : " & Format(Kasokudo, "##0.000") & " (mm/s^2)" & vbCrLf & vbCrLf & _
                 "pulses speed                 : " & Format(PulseSokudo, "##0") & " (pps)" & vbCrLf & _
                 "pulse rate                    : " & Format(PulseKasoku, "##0") & " (p/s/ms)" & vbCrLf & _
                 "number of pulses         : " & Format(PulseSuu, "##0") & " (pulse)" & vbCrLf)
            Else
                MsgBox("period of acceleration       : " & Format(KasokuTime * 1000, "##0.000") & " (ms)" & vbCrLf & _
                 "period of constant velocity  : " & Format(TousokuTime * 1000, "##0.000") & " (ms)" & vbCrLf & _
                 "period of deceleration       : " & Format(GensokuTime * 1000, "##0.000") & " (ms)" & vbCrLf & _
                 "total time in motion         : " & Format(TotalTime * 1000, "##0.000") & " (ms)" & vbCrLf & vbCrLf & _
                 "acceleration distance          : " & Format(KasokuKyori, "##0.000") & " (deg)" & vbCrLf & _
                 "constant velocity distance   : " & Format(TousokuKyori, "##0.000") & " (deg)" & vbCrLf & _
                 "deceleration distance          : " & Format(GensokuKyori, "##0.000") & " (deg)" & vbCrLf & vbCrLf & _
                 "maximum angular velocity       : " & Format(Maxsokudo, "##0.000") & " (rps)" & vbCrLf & _
                 "maximum angular acceleration : " & Format(Kasokudo, "##0.000") & " (rad/s^2)" & vbCrLf & vbCrLf & _
                 "pulses velocity               : " & Format(PulseSokudo, "##0") & " (pps)" & vbCrLf & _
                 "pulse rate                     : " & Format(PulseKasoku, "##0") & " (p/s/ms)" & vbCrLf & _
                 "number of pulses           : " & Format(PulseSuu, "##0") & " (pulse)" & vbCrLf)
            End If
        Else
            If KisyuSelect = True Then
                ' In the linear case without pulses, KeisanButton = False adds the HajiTime line,
                ' which only the slow-approach branch of the Hand Slider path sets.
                If KeisanButton = True Then
                    MsgBox("period of acceleration     : " & Format(KasokuTime * 1000, "##0.000") & " (ms)" & vbCrLf & _
                     "period of constant speed : " & Format(TousokuTime * 1000, "##0.000") & " (ms)" & vbCrLf & _
                     "period of deceleration     : " & Format(GensokuTime * 1000, "##0.000") & " (ms)" & vbCrLf & _
                     "total time in motion        : " & Format(TotalTime * 1000, "##0.000") & " (ms)" & vbCrLf & vbCrLf & _
                     "acceleration distance      : " & Format(KasokuKyori, "##0.000") & " (mm)" & vbCrLf & _
                     "constant speed distance  : " & Format(TousokuKyori, "##0.000") & " (mm)" & vbCrLf & _
                     "deceleration distance      : " & Format(GensokuKyori, "##0.000") & " (mm)" & vbCrLf & vbCrLf & _
                     "maximum speed              : " & Format(Maxsokudo, "##0.000") & " (mm/s)" & vbCrLf & _
                     "maximum acceleration    : " & Format(Kasokudo, "##0.000") & " (mm/s^2)" & vbCrLf)
                Else
                    MsgBox("period of acceleration     : " & Format(KasokuTime * 1000, "##0.000") & " (ms)" & vbCrLf & _
                     "period of constant speed : " & Format(TousokuTime * 1000, "##0.000") & " (ms)" & vbCrLf & _
                     "period of deceleration     : " & Format(GensokuTime * 1000, "##0.000") & " (ms)" & vbCrLf & _
                     "gripping time                 : " & Format(HajiTime * 1000, "##0.000") & " (ms)" & vbCrLf & _
                     "total time in motion        : " & Format(TotalTime * 1000, "##0.000") & " (ms)" & vbCrLf & vbCrLf & _
                     "acceleration distance       : " & Format(KasokuKyori, "##0.000") & " (mm)" & vbCrLf & _
                     "constant speed distance  : " & Format(TousokuKyori, "##0.000") & " (mm)" & vbCrLf & _
                     "deceleration distance      : " & Format(GensokuKyori, "##0.000") & " (mm)" & vbCrLf & vbCrLf & _
                     "maximum speed              : " & Format(Maxsokudo, "##0.000") & " (mm/s)" & vbCrLf & _
                     "maximum acceleration     : " & Format(Kasokudo, "##0.000") & " (mm/s^2)" & vbCrLf)
                End If
            Else
                MsgBox("period of acceleration         : " & Format(KasokuTime * 1000, "##0.000") & " (ms)" & vbCrLf & _
                 "period of constant velocity  : " & Format(TousokuTime * 1000, "##0.000") & " (ms)" & vbCrLf & _
                 "period of deceleration         : " & Format(GensokuTime * 1000, "##0.000") & " (ms)" & vbCrLf & _
                 "total time in motion           : " & Format(TotalTime * 1000, "##0.000") & " (ms)" & vbCrLf & vbCrLf & _
                 "acceleration distance          : " & Format(KasokuKyori, "##0.000") & " (deg)" & vbCrLf & _
                 "constant velocity distance   : " & Format(TousokuKyori, "##0.000") & " (deg)" & vbCrLf & _
                 "deceleration distance          : " & Format(GensokuKyori, "##0.000") & " (deg)" & vbCrLf & vbCrLf & _
                 "maximum angular velocity       : " & Format(Maxsokudo, "##0.000") & " (rps)" & vbCrLf & _
                 "maximum angular acceleration : " & Format(Kasokudo, "##0.000") & " (rad/s^2)" & vbCrLf)
            End If
        End If


    End Sub
End Module
