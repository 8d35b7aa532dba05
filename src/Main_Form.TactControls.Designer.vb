Partial Class Main_Form
    Inherits System.Windows.Forms.Form

    Friend WithEvents ブレーキToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents COMポート変更ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents COMMAND_Button As System.Windows.Forms.Button

    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents フリーコマンド送受信ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents TactZoneGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SetA_TactPointGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SetA_CalculationButton As System.Windows.Forms.Button
    Friend WithEvents SetA_AccerationUnitLabel As System.Windows.Forms.Label
    Friend WithEvents SetA_AccerationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SetA_AccerationNameLabel As System.Windows.Forms.Label
    Friend WithEvents SetA_SpeedUnitLabel As System.Windows.Forms.Label
    Friend WithEvents SetA_SpeedTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SetA_SpeedNameLabel As System.Windows.Forms.Label
    Friend WithEvents SetA_KyoriUnitLabel As System.Windows.Forms.Label
    Friend WithEvents SetA_KyoriTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SetA_KyoriNameLabel As System.Windows.Forms.Label
    Friend WithEvents SetA_InertiaUnitLabel As System.Windows.Forms.Label
    Friend WithEvents SetA_InertiaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SetA_InertiaNameLabel As System.Windows.Forms.Label
    Friend WithEvents SetA_Inertia10UnitLabel As System.Windows.Forms.Label
    Friend WithEvents SetA_InertiamUnitLabel As System.Windows.Forms.Label
    Friend WithEvents TotalDisplayGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PulseTotalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PulseRateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PulseSpeedTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DetailsDisplayButton As System.Windows.Forms.Button
    Friend WithEvents TotalTimeUnitLabel As System.Windows.Forms.Label
    Friend WithEvents TotalTimeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TotalTimeNameLabel As System.Windows.Forms.Label
    Friend WithEvents EWHA6HToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EWHA12HToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EWHA24HToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EWHA36HToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CH_TYPE As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 機種切替ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SetU_TactPointGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SetU_HajiSpeedUnitLabel As System.Windows.Forms.Label
    Friend WithEvents SetU_HajiSpeedTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SetU_HajiSpeedNameLabel As System.Windows.Forms.Label
    Friend WithEvents SetU_HajiUnitLabel As System.Windows.Forms.Label
    Friend WithEvents SetU_HajiTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SetU_HajiNameLabel As System.Windows.Forms.Label
    Friend WithEvents SetU_CalculationButton As System.Windows.Forms.Button
End Class
