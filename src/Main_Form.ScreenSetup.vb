' Adapts the main window's menus, toolbar buttons and data grids to the selected controller, and
' locks and unlocks them around each command. ControllerTypeVisibleSelect turns INIT_PRM_Menu
' (inside or outside the Rotary_ActNo range) and PulseType into one of four layouts and sets
' Visible on that basis. First_syori and last_syori are meant to be called as a pair around a
' command. First_syori disables controls here and on SizeDetectForm and TeachingForm, then stops
' Timer2. last_syori re-enables them, uses GRID_ALL_VISIBLE to show the one grid matching the
' checked display item, and restarts Timer2. The layout set by ControllerTypeVisibleSelect reaches
' last_syori through PNT_hyouji.Visible, which decides whether TeachingForm.Teach_Input is
' re-enabled.
Imports System.Windows.Forms.Control
Imports Microsoft.VisualBasic

Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shown alone when GRID_ALL_VISIBLE gets 4, which last_syori passes for a rotary model with
    ''' PNT_hyouji checked.
    ''' </summary>
    Friend WithEvents DataGrid_RotaryPNT As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Shown alone for selector 5: a rotary model with PRM_hyouji checked and PulseType False.
    ''' </summary>
    Friend WithEvents DataGrid_RotaryPointPRM As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Shown alone for selector 7: a rotary model with ZON_hyouji checked.
    ''' </summary>
    Friend WithEvents DataGrid_RotaryZON As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Made visible in every layout by ControllerTypeVisibleSelect; disabled and re-enabled by the
    ''' First_syori/last_syori pair like the other command items.
    ''' </summary>
    Friend WithEvents 原点復帰ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Visible only in layouts 0 and 2, the non-pulse layouts, where the point menus are shown.
    ''' </summary>
    Friend WithEvents スタートToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ControllerTypeVisibleSelect hides it on every call, yet First_syori and last_syori still
    ''' toggle its Enabled state along with the visible items.
    ''' </summary>
    Friend WithEvents 初期化パラメータToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Shown alone for selector 6: a rotary model with PRM_hyouji checked and PulseType True.
    ''' </summary>
    Friend WithEvents DataGrid_RotaryPulsePRM As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Shown alone for selector 2: a non-rotary model with PRM_hyouji checked and PulseType True.
    ''' </summary>
    Friend WithEvents DataGrid_HandPulsePRM As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Visible only in layout 2 (non-rotary, non-pulse), the one layout that exposes the
    ''' size-detection functions.
    ''' </summary>
    Friend WithEvents サイズ検出機能ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Visible in all four layouts, unlike most of the per-layout menu items.
    ''' </summary>
    Friend WithEvents ティーチング設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Visible only in layout 2, together with SetU_TactPointGroup.
    ''' </summary>
    Friend WithEvents SetSize_Button As System.Windows.Forms.Button
    ''' <summary>
    ''' Made visible in every layout, so only its Enabled state changes at run time.
    ''' </summary>
    Friend WithEvents SetKasou_Button As System.Windows.Forms.Button
    Friend WithEvents R_ERR_Button As System.Windows.Forms.Button
    ''' <summary>
    ''' Visible only in the pulse layouts (1 and 3); there it takes the place of
    ''' サーボOFFToolStripMenuItem, which those layouts hide.
    ''' </summary>
    Friend WithEvents サーボToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Visible only in layout 3 (non-rotary, pulse), matching ZONE_MOVE_CHANGE on the toolbar.
    ''' </summary>
    Friend WithEvents 動作切替ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Visible in the pulse layouts 1 and 3, where zone data replaces point data.
    ''' </summary>
    Friend WithEvents カウンタクリアToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem


    ''' <summary>
    ''' Sets Visible only; Enabled is handled by First_syori/last_syori. The result depends on
    ''' INIT_PRM_Menu and PulseType at call time, so call it again whenever either changes.
    ''' </summary>
    Public Sub ControllerTypeVisibleSelect()

        ' Layout code: 0 = rotary, non-pulse; 1 = rotary, pulse; 2 = other, non-pulse; 3 = other,
        ' pulse. Example: INIT_PRM_Menu outside the rotary range with PulseType True gives 3.
        Dim C_TypeNo As Byte

        ' Both bounds are inclusive, and the comparison uses the numeric order of the Rotary_ActNo
        ' values. Any INIT_PRM_Menu outside that span, including Hand_ActNo values, falls into
        ' layouts 2 or 3.
        If INIT_PRM_Menu >= Rotary_ActNo.EWHRT1 And INIT_PRM_Menu <= Rotary_ActNo.EWHRT60 Then
            If PulseType = True Then
                C_TypeNo = 1
            Else
                C_TypeNo = 0
            End If
        Else
            If PulseType = True Then
                C_TypeNo = 3
            Else
                C_TypeNo = 2
            End If
        End If


        '-------------------------------
        送信パラメータToolStripMenuItem.Visible = True
        受信パラメータToolStripMenuItem.Visible = True
        初期化パラメータToolStripMenuItem.Visible = True
        初期化パラメータToolStripMenuItem1.Visible = False         'スライダー用機種切り替えメニューは初期不可視
        初期化原点ToolStripMenuItem.Visible = True
        初期化エラー履歴ToolStripMenuItem.Visible = True
        フリーコマンド送受信ToolStripMenuItem.Visible = True
        エラー履歴表示ToolStripMenuItem.Visible = True
        ' Items in this block are shown for every layout; the Select Case below sets only the
        ' items that differ between layouts.
        COMポート変更ToolStripMenuItem.Visible = True
        照合ToolStripMenuItem.Visible = True
        機種切替ToolStripMenuItem.Visible = True
        バージョン情報ToolStripMenuItem.Visible = True
        連続運転ToolStripMenuItem.Visible = False                 'サイズ検出タブは不可視
        原点復帰ToolStripMenuItem.Visible = True

        ' Toolbar buttons shared by all layouts. COM_SETTEI and CH_TYPE are never disabled by
        ' First_syori, so once visible they stay usable.
        COM_SETTEI.Visible = True
        W_PRM.Visible = True    'FL用機種変更で無条件可視(4→7) 20120515
        PRM.Visible = True      'FL用機種変更で無条件可視(4→7) 20120515
        I_PRM.Visible = True    'FL用機種変更で無条件可視(4→7) 20120515
        I_ERR.Visible = True
        I_ORG.Visible = True
        R_ERR.Visible = True
        CH_TYPE.Visible = True
        VERIFICATION.Visible = True
        Ver.Visible = True

        ' PRM_hyouji stays visible in every layout, so last_syori can always reach the parameter
        ' grids through it.
        PRM_hyouji.Visible = True
        ORG.Visible = True
        MOVP.Visible = True
        ZONE_ORG.Visible = True
        ZONE_SERVO.Visible = True
        ZONE_COUNTER_CLEAR.Visible = True
        ZONE_ALARM_CLEAR.Visible = True

        ' These three buttons are visible in every layout; their Enabled state follows the
        ' First_syori/last_syori pair.
        SetKasou_Button.Visible = True
        R_ERR_Button.Visible = True
        COMMAND_Button.Visible = True

        '-------------------------------

        Select Case C_TypeNo
            ' Layout 0, rotary without pulse: point send, receive and initialise; brake and
            ' servo-off are offered; zone, size-detection and NS slider items are hidden.
            Case 0
                送信ポイントToolStripMenuItem.Visible = True
                送信ゾーンToolStripMenuItem.Visible = False
                受信ポイントToolStripMenuItem.Visible = True
                受信ゾーンToolStripMenuItem.Visible = False
                初期化ポイントToolStripMenuItem.Visible = True
                初期化ゾーンToolStripMenuItem.Visible = False
                サイズ検出機能ToolStripMenuItem.Visible = False
                NSスライダ機種切替ToolStripMenuItem.Visible = False 'スライダー用機種切り替えメニューは不可視
                ティーチング設定ToolStripMenuItem.Visible = True
                スタートToolStripMenuItem.Visible = True
                サーボToolStripMenuItem.Visible = False
                サーボOFFToolStripMenuItem.Visible = True
                動作切替ToolStripMenuItem.Visible = False
                カウンタクリアToolStripMenuItem.Visible = False
                ブレーキToolStripMenuItem.Visible = True

                ' W_PNT, PNT and I_PNT are the point buttons and W_ZON, ZON and I_ZON the zone
                ' buttons. Each layout shows exactly one of the two sets.
                W_PNT.Visible = True
                W_ZON.Visible = False
                PNT.Visible = True
                ZON.Visible = False
                I_PNT.Visible = True
                I_ZON.Visible = False
                ' Rotary layouts hide NS_CHANGE without checking INIT_PRM_Menu; only the
                ' non-rotary layouts check the model range.
                NS_CHANGE.Visible = False '不可視
                ' PNT_hyouji visible here also lets last_syori re-enable TeachingForm.Teach_Input.
                PNT_hyouji.Visible = True
                ZON_hyouji.Visible = False
                ' In this layout BRK is the visible brake button and ZONE_BRK is hidden.
                ZONE_BRK.Visible = False
                ZONE_MOVE_CHANGE.Visible = False
                BRK.Visible = True
                SERVO.Visible = True
                ' SetSize_Button and SetU_TactPointGroup belong to layout 2 only.
                SetSize_Button.Visible = False
                SetU_TactPointGroup.Visible = False

            ' Layout 1, rotary with pulse: zone menus replace point menus; servo and counter-clear
            ' appear, while start and servo-off are hidden.
            Case 1
                送信ポイントToolStripMenuItem.Visible = False
                送信ゾーンToolStripMenuItem.Visible = True
                受信ポイントToolStripMenuItem.Visible = False
                受信ゾーンToolStripMenuItem.Visible = True
                初期化ポイントToolStripMenuItem.Visible = False
                初期化ゾーンToolStripMenuItem.Visible = True
                サイズ検出機能ToolStripMenuItem.Visible = False
                NSスライダ機種切替ToolStripMenuItem.Visible = False 'スライダー用機種切り替えメニューは不可視
                ティーチング設定ToolStripMenuItem.Visible = True
                スタートToolStripMenuItem.Visible = False
                サーボToolStripMenuItem.Visible = True
                サーボOFFToolStripMenuItem.Visible = False
                動作切替ToolStripMenuItem.Visible = False
                カウンタクリアToolStripMenuItem.Visible = True
                ブレーキToolStripMenuItem.Visible = True

                ' Zone buttons replace point buttons. Because PNT_hyouji is hidden, last_syori
                ' leaves Teach_Input disabled in this layout.
                W_PNT.Visible = False
                W_ZON.Visible = True
                PNT.Visible = False
                ZON.Visible = True
                I_PNT.Visible = False
                I_ZON.Visible = True
                NS_CHANGE.Visible = False '不可視
                PNT_hyouji.Visible = False
                ZON_hyouji.Visible = True
                ' ZONE_BRK is visible only in this layout; BRK is visible only in layout 0.
                ZONE_BRK.Visible = True
                ZONE_MOVE_CHANGE.Visible = False
                ' SERVO is hidden even though the servo menu item is shown; ZONE_SERVO is the
                ' visible servo button here.
                BRK.Visible = False
                SERVO.Visible = False
                SetSize_Button.Visible = False
                SetU_TactPointGroup.Visible = False

            ' Layout 2, non-rotary without pulse: point menus plus size detection and
            ' SetU_TactPointGroup; the brake menu and BRK are hidden.
            Case 2
                送信ポイントToolStripMenuItem.Visible = True
                送信ゾーンToolStripMenuItem.Visible = False
                受信ポイントToolStripMenuItem.Visible = True
                受信ゾーンToolStripMenuItem.Visible = False
                初期化ポイントToolStripMenuItem.Visible = True
                初期化ゾーンToolStripMenuItem.Visible = False
                サイズ検出機能ToolStripMenuItem.Visible = True
                ティーチング設定ToolStripMenuItem.Visible = True
                スタートToolStripMenuItem.Visible = True
                サーボToolStripMenuItem.Visible = False
                サーボOFFToolStripMenuItem.Visible = True
                動作切替ToolStripMenuItem.Visible = False
                カウンタクリアToolStripMenuItem.Visible = False
                ブレーキToolStripMenuItem.Visible = False

                ' Point buttons shown, zone buttons hidden, as in layout 0; SERVO stays visible
                ' here too.
                W_PNT.Visible = True
                W_ZON.Visible = False
                PNT.Visible = True
                ZON.Visible = False
                I_PNT.Visible = True
                I_ZON.Visible = False
                PNT_hyouji.Visible = True
                ZON_hyouji.Visible = False
                ZONE_BRK.Visible = False
                ZONE_MOVE_CHANGE.Visible = False
                BRK.Visible = False
                SERVO.Visible = True
                ' Layout 2 is the only one that shows the size and tact-point controls.
                SetSize_Button.Visible = True
                SetU_TactPointGroup.Visible = True

                ' The NS slider menu and NS_CHANGE are shown only when INIT_PRM_Menu lies in the
                ' inclusive span Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H, compared by numeric
                ' value. Any other value hides both.
                Select Case INIT_PRM_Menu
                    Case Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H
                        NSスライダ機種切替ToolStripMenuItem.Visible = True
                        NS_CHANGE.Visible = True
                    Case Else
                        NSスライダ機種切替ToolStripMenuItem.Visible = False 'スライダー用機種切り替えメニューは不可視
                        NS_CHANGE.Visible = False '不可視
                End Select


            ' Layout 3, non-rotary with pulse: zone menus, servo, counter-clear and the
            ' move-switch item; start, servo-off, brake and size detection are hidden.
            Case 3
                送信ポイントToolStripMenuItem.Visible = False
                送信ゾーンToolStripMenuItem.Visible = True
                受信ポイントToolStripMenuItem.Visible = False
                受信ゾーンToolStripMenuItem.Visible = True
                初期化ポイントToolStripMenuItem.Visible = False
                初期化ゾーンToolStripMenuItem.Visible = True
                サイズ検出機能ToolStripMenuItem.Visible = False
                ティーチング設定ToolStripMenuItem.Visible = True
                スタートToolStripMenuItem.Visible = False
                サーボToolStripMenuItem.Visible = True
                サーボOFFToolStripMenuItem.Visible = False
                動作切替ToolStripMenuItem.Visible = True
                カウンタクリアToolStripMenuItem.Visible = True
                ブレーキToolStripMenuItem.Visible = False

                ' Zone buttons shown and PNT_hyouji hidden, so Teach_Input stays disabled after
                ' last_syori in this layout too.
                W_PNT.Visible = False
                W_ZON.Visible = True
                PNT.Visible = False
                ZON.Visible = True
                I_PNT.Visible = False
                I_ZON.Visible = True
                PNT_hyouji.Visible = False
                ZON_hyouji.Visible = True
                ZONE_BRK.Visible = False
                ' ZONE_MOVE_CHANGE is visible only in this layout, paired with
                ' 動作切替ToolStripMenuItem.
                ZONE_MOVE_CHANGE.Visible = True
                BRK.Visible = False
                SERVO.Visible = False
                SetSize_Button.Visible = False
                SetU_TactPointGroup.Visible = False

                ' Same model-range rule as layout 2: the NS slider controls appear only for the
                ' EWHA12A–EWHA36H span.
                Select Case INIT_PRM_Menu
                    Case Hand_ActNo.EWHA12A To Hand_ActNo.EWHA36H
                        NSスライダ機種切替ToolStripMenuItem.Visible = True
                        NS_CHANGE.Visible = True
                    Case Else
                        NSスライダ機種切替ToolStripMenuItem.Visible = False 'スライダー用機種切り替えメニューは不可視
                        NS_CHANGE.Visible = False '不可視
                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Counterpart of last_syori at the start of each command: disables the command menus,
    ''' buttons and grids and stops Timer2 so that monitor polls do not interleave with the
    ''' command. File commands, COM change, model change and version stay usable offline.
    ''' </summary>
    Public Sub First_syori()
        送信ポイントToolStripMenuItem.Enabled = False
        送信パラメータToolStripMenuItem.Enabled = False
        送信ゾーンToolStripMenuItem.Enabled = False
        受信ポイントToolStripMenuItem.Enabled = False
        受信パラメータToolStripMenuItem.Enabled = False
        受信ゾーンToolStripMenuItem.Enabled = False
        初期化ポイントToolStripMenuItem.Enabled = False
        初期化パラメータToolStripMenuItem.Enabled = False
        初期化パラメータToolStripMenuItem1.Enabled = False
        初期化ゾーンToolStripMenuItem.Enabled = False
        初期化原点ToolStripMenuItem.Enabled = False
        初期化エラー履歴ToolStripMenuItem.Enabled = False
        照合ToolStripMenuItem.Enabled = False
        ' Disabled even when hidden, so that last_syori can re-enable it without changing whether
        ' it is shown.
        NSスライダ機種切替ToolStripMenuItem.Enabled = False
        フリーコマンド送受信ToolStripMenuItem.Enabled = False
        エラー履歴表示ToolStripMenuItem.Enabled = False
        サイズ検出機能ToolStripMenuItem.Enabled = False
        ティーチング設定ToolStripMenuItem.Enabled = False
        連続運転ToolStripMenuItem.Enabled = False
        原点復帰ToolStripMenuItem.Enabled = False
        スタートToolStripMenuItem.Enabled = False
        サーボToolStripMenuItem.Enabled = False
        サーボOFFToolStripMenuItem.Enabled = False
        動作切替ToolStripMenuItem.Enabled = False
        カウンタクリアToolStripMenuItem.Enabled = False
        ブレーキToolStripMenuItem.Enabled = False
        ' Every layout-specific button is disabled, whether visible or not; which ones show is
        ' left to ControllerTypeVisibleSelect.
        W_PNT.Enabled = False
        W_PRM.Enabled = False
        W_ZON.Enabled = False
        PNT.Enabled = False
        PRM.Enabled = False
        ZON.Enabled = False
        I_PNT.Enabled = False
        I_PRM.Enabled = False
        I_ZON.Enabled = False
        I_ERR.Enabled = False
        I_ORG.Enabled = False
        R_ERR.Enabled = False
        VERIFICATION.Enabled = False
        NS_CHANGE.Enabled = False
        ORG.Enabled = False
        MOVP.Enabled = False
        SERVO.Enabled = False
        BRK.Enabled = False
        ZONE_ORG.Enabled = False
        ZONE_SERVO.Enabled = False
        ZONE_BRK.Enabled = False
        ZONE_MOVE_CHANGE.Enabled = False
        ZONE_COUNTER_CLEAR.Enabled = False
        ZONE_ALARM_CLEAR.Enabled = False
        SetSize_Button.Enabled = False
        SetKasou_Button.Enabled = False
        R_ERR_Button.Enabled = False
        COMMAND_Button.Enabled = False
        ' Controls on SizeDetectForm are disabled in the same step, so that form stays locked
        ' until last_syori re-enables it.
        SizeDetectForm.ReturnButton.Enabled = False
        SizeDetectForm.SIZE_YuukouMukouButton.Enabled = False
        SizeDetectForm.SIZE_Mukou.Enabled = False
        SizeDetectForm.SIZE_Yuukou.Enabled = False
        SizeDetectForm.SIZE_Saidai.Enabled = False
        SizeDetectForm.SIZE_Saisyou.Enabled = False
        SizeDetectForm.SIZE_Set.Enabled = False
        ' Disables all eight grids, including the hidden ones.
        GRID_ALL_ENABLE(False)
        ' Both TeachingForm inputs are disabled, but last_syori restores Teach_Input only when
        ' PNT_hyouji is visible.
        TeachingForm.Teach_Input.Enabled = False
        TeachingForm.Direct_Input.Enabled = False
        ' Timer2 is stopped after everything else is locked; last_syori restarts it as its final
        ' step.
        Timer2.Enabled = False
    End Sub

    ''' <summary>
    ''' Re-enables everything First_syori disabled, plus 機種切替ToolStripMenuItem and CH_TYPE. It then
    ''' picks the visible grid from the checked display item and the model range, and restarts
    ''' Timer2. Visibility from ControllerTypeVisibleSelect is left unchanged, so enabled but hidden
    ''' items stay hidden.
    ''' </summary>
    Public Sub last_syori()

        送信ポイントToolStripMenuItem.Enabled = True
        送信パラメータToolStripMenuItem.Enabled = True
        送信ゾーンToolStripMenuItem.Enabled = True
        受信ポイントToolStripMenuItem.Enabled = True
        受信パラメータToolStripMenuItem.Enabled = True
        受信ゾーンToolStripMenuItem.Enabled = True
        初期化ポイントToolStripMenuItem.Enabled = True
        初期化パラメータToolStripMenuItem.Enabled = True
        初期化パラメータToolStripMenuItem1.Enabled = True
        初期化ゾーンToolStripMenuItem.Enabled = True
        初期化原点ToolStripMenuItem.Enabled = True
        初期化エラー履歴ToolStripMenuItem.Enabled = True
        照合ToolStripMenuItem.Enabled = True
        ' Enabled for every model; whether it can actually be used still depends on the visibility
        ' set by ControllerTypeVisibleSelect.
        NSスライダ機種切替ToolStripMenuItem.Enabled = True
        フリーコマンド送受信ToolStripMenuItem.Enabled = True
        機種切替ToolStripMenuItem.Enabled = True
        エラー履歴表示ToolStripMenuItem.Enabled = True
        サイズ検出機能ToolStripMenuItem.Enabled = True
        ティーチング設定ToolStripMenuItem.Enabled = True
        連続運転ToolStripMenuItem.Enabled = True
        原点復帰ToolStripMenuItem.Enabled = True
        スタートToolStripMenuItem.Enabled = True
        サーボToolStripMenuItem.Enabled = True
        サーボOFFToolStripMenuItem.Enabled = True
        動作切替ToolStripMenuItem.Enabled = True
        カウンタクリアToolStripMenuItem.Enabled = True
        ブレーキToolStripMenuItem.Enabled = True

        ' All toolbar buttons are re-enabled regardless of layout; hidden ones stay hidden.
        W_PNT.Enabled = True
        W_PRM.Enabled = True
        W_ZON.Enabled = True
        PNT.Enabled = True
        PRM.Enabled = True
        ZON.Enabled = True
        I_PNT.Enabled = True
        I_PRM.Enabled = True
        I_ZON.Enabled = True
        I_ERR.Enabled = True
        I_ORG.Enabled = True
        R_ERR.Enabled = True
        VERIFICATION.Enabled = True
        NS_CHANGE.Enabled = True
        ' CH_TYPE is enabled here although First_syori never disables it, so this line has no
        ' effect after a matching First_syori.
        CH_TYPE.Enabled = True

        ORG.Enabled = True
        MOVP.Enabled = True
        SERVO.Enabled = True
        BRK.Enabled = True

        ZONE_ORG.Enabled = True
        ZONE_SERVO.Enabled = True
        ZONE_BRK.Enabled = True
        ZONE_MOVE_CHANGE.Enabled = True
        ZONE_COUNTER_CLEAR.Enabled = True
        ZONE_ALARM_CLEAR.Enabled = True

        SetSize_Button.Enabled = True
        SetKasou_Button.Enabled = True
        R_ERR_Button.Enabled = True
        COMMAND_Button.Enabled = True

        ' Restores the SizeDetectForm controls that First_syori disabled.
        SizeDetectForm.ReturnButton.Enabled = True
        SizeDetectForm.SIZE_YuukouMukouButton.Enabled = True
        SizeDetectForm.SIZE_Mukou.Enabled = True
        SizeDetectForm.SIZE_Yuukou.Enabled = True
        SizeDetectForm.SIZE_Saidai.Enabled = True
        SizeDetectForm.SIZE_Saisyou.Enabled = True
        SizeDetectForm.SIZE_Set.Enabled = True

        ' Grids are re-enabled before one is chosen for display.
        GRID_ALL_ENABLE(True)

        ' Rotary models use selectors 4–7 and all others use 0–3; each offset selects the same
        ' kind of grid. Example: a rotary model with PRM_hyouji checked and PulseType True gives
        ' 6, which shows DataGrid_RotaryPulsePRM.
        If INIT_PRM_Menu >= Rotary_ActNo.EWHRT1 And _
            INIT_PRM_Menu <= Rotary_ActNo.EWHRT60 Then

            ' Checked items are tested in the order point, parameter, zone, and the first match
            ' wins. If none is checked, GRID_ALL_VISIBLE is not called and the grids keep their
            ' current visibility.
            If PNT_hyouji.Checked = True Then
                GRID_ALL_VISIBLE(4)
            ElseIf (PRM_hyouji.Checked = True) And (PulseType = True) Then
                ' For parameters the choice also depends on PulseType: True selects the pulse grid
                ' (6) and False the point parameter grid (5).
                GRID_ALL_VISIBLE(6)
            ElseIf (PRM_hyouji.Checked = True) And (PulseType = False) Then
                GRID_ALL_VISIBLE(5)
            ElseIf ZON_hyouji.Checked = True Then
                ' Zone display for rotary models maps to DataGrid_RotaryZON.
                GRID_ALL_VISIBLE(7)
            End If

        Else
            ' Non-rotary selectors follow the same order: 0 point, 1 point parameter, 2 pulse
            ' parameter, 3 zone.
            If PNT_hyouji.Checked = True Then
                GRID_ALL_VISIBLE(0)
            ElseIf (PRM_hyouji.Checked = True) And (PulseType = True) Then
                GRID_ALL_VISIBLE(2)
            ElseIf (PRM_hyouji.Checked = True) And (PulseType = False) Then
                GRID_ALL_VISIBLE(1)
            ElseIf ZON_hyouji.Checked = True Then
                GRID_ALL_VISIBLE(3)
            End If

        End If


        ' PNT_hyouji is visible only in layouts 0 and 2. In layouts 1 and 3, Teach_Input stays
        ' disabled after the First_syori/last_syori pair.
        If PNT_hyouji.Visible = True Then
            TeachingForm.Teach_Input.Enabled = True
        End If

        ' Direct_Input is restored unconditionally, unlike Teach_Input.
        TeachingForm.Direct_Input.Enabled = True

        ' Restarted only after the controls and grid layout are restored.
        Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' Sets Enabled on all eight grids, four Hand and four Rotary, whether or not they are visible.
    ''' Both branches touch the same eight grids.
    ''' </summary>
    Private Sub GRID_ALL_ENABLE(ByVal enabl As Boolean)
        If enabl = True Then
            DataGrid_HandPNT.Enabled = True
            DataGrid_HandPointPRM.Enabled = True
            DataGrid_HandPulsePRM.Enabled = True
            DataGrid_HandZON.Enabled = True
            DataGrid_RotaryPNT.Enabled = True
            DataGrid_RotaryPointPRM.Enabled = True
            DataGrid_RotaryPulsePRM.Enabled = True
            DataGrid_RotaryZON.Enabled = True
        Else
            DataGrid_HandPNT.Enabled = False
            DataGrid_HandPointPRM.Enabled = False
            DataGrid_HandPulsePRM.Enabled = False
            DataGrid_HandZON.Enabled = False
            DataGrid_RotaryPNT.Enabled = False
            DataGrid_RotaryPointPRM.Enabled = False
            DataGrid_RotaryPulsePRM.Enabled = False
            DataGrid_RotaryZON.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Shows exactly one of the eight grids and hides the other seven. Selectors 0–3 are the Hand
    ''' grids (point, point parameter, pulse parameter, zone) and 4–7 the Rotary grids in the same
    ''' order. A value above 7 matches no case and changes nothing.
    ''' </summary>
    Private Sub GRID_ALL_VISIBLE(ByVal SelectGrid As Byte)

        Select Case SelectGrid
            Case 0
                DataGrid_HandPNT.Visible = True
                DataGrid_HandPointPRM.Visible = False
                DataGrid_HandPulsePRM.Visible = False
                DataGrid_HandZON.Visible = False
                DataGrid_RotaryPNT.Visible = False
                DataGrid_RotaryPointPRM.Visible = False
                DataGrid_RotaryPulsePRM.Visible = False
                DataGrid_RotaryZON.Visible = False
            Case 1
                DataGrid_HandPNT.Visible = False
                DataGrid_HandPointPRM.Visible = True
                DataGrid_HandPulsePRM.Visible = False
                DataGrid_HandZON.Visible = False
                DataGrid_RotaryPNT.Visible = False
                DataGrid_RotaryPointPRM.Visible = False
                DataGrid_RotaryPulsePRM.Visible = False
                DataGrid_RotaryZON.Visible = False
            Case 2
                DataGrid_HandPNT.Visible = False
                DataGrid_HandPointPRM.Visible = False
                DataGrid_HandPulsePRM.Visible = True
                DataGrid_HandZON.Visible = False
                DataGrid_RotaryPNT.Visible = False
                DataGrid_RotaryPointPRM.Visible = False
                DataGrid_RotaryPulsePRM.Visible = False
                DataGrid_RotaryZON.Visible = False
            Case 3
                DataGrid_HandPNT.Visible = False
                DataGrid_HandPointPRM.Visible = False
                DataGrid_HandPulsePRM.Visible = False
                DataGrid_HandZON.Visible = True
                DataGrid_RotaryPNT.Visible = False
                DataGrid_RotaryPointPRM.Visible = False
                DataGrid_RotaryPulsePRM.Visible = False
                DataGrid_RotaryZON.Visible = False
            Case 4
                DataGrid_HandPNT.Visible = False
                DataGrid_HandPointPRM.Visible = False
                DataGrid_HandPulsePRM.Visible = False
                DataGrid_HandZON.Visible = False
                DataGrid_RotaryPNT.Visible = True
                DataGrid_RotaryPointPRM.Visible = False
                DataGrid_RotaryPulsePRM.Visible = False
                DataGrid_RotaryZON.Visible = False
            Case 5
                DataGrid_HandPNT.Visible = False
                DataGrid_HandPointPRM.Visible = False
                DataGrid_HandPulsePRM.Visible = False
                DataGrid_HandZON.Visible = False
                DataGrid_RotaryPNT.Visible = False
                DataGrid_RotaryPointPRM.Visible = True
                DataGrid_RotaryPulsePRM.Visible = False
                DataGrid_RotaryZON.Visible = False
            Case 6
                DataGrid_HandPNT.Visible = False
                DataGrid_HandPointPRM.Visible = False
                DataGrid_HandPulsePRM.Visible = False
                DataGrid_HandZON.Visible = False
                DataGrid_RotaryPNT.Visible = False
                DataGrid_RotaryPointPRM.Visible = False
                DataGrid_RotaryPulsePRM.Visible = True
                DataGrid_RotaryZON.Visible = False
            Case 7
                DataGrid_HandPNT.Visible = False
                DataGrid_HandPointPRM.Visible = False
                DataGrid_HandPulsePRM.Visible = False
                DataGrid_HandZON.Visible = False
                DataGrid_RotaryPNT.Visible = False
                DataGrid_RotaryPointPRM.Visible = False
                DataGrid_RotaryPulsePRM.Visible = False
                DataGrid_RotaryZON.Visible = True
        End Select


    End Sub

End Class
