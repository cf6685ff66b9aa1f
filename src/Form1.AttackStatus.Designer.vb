Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents AttackStrength As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents AttackDamage As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents AttackCameraSing As System.Windows.Forms.TextBox
    Friend WithEvents AttackCameraMult As System.Windows.Forms.TextBox
    Friend WithEvents AttackStatusGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents AttackStatusCure As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusToggle As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusImprisoned As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents AttackStatusChance As System.Windows.Forms.TextBox
    Friend WithEvents AttackStatusLuckyGirl As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusResist As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusDeathForce As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusDualDrain As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusDarkness As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusParalysis As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusPeerless As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusBerserk As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusManip As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusDSentence As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusShield As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusDual As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusReflect As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusMBarrier As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusBarrier As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusRegen As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusPetrify As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusSlowNumb As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusMini As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusFrog As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusStop As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusSlow As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusHaste As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusSilence As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusConfusion As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusFury As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusSadness As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusPoison As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusSleep As System.Windows.Forms.CheckBox
    Friend WithEvents AttackStatusNearDeath As System.Windows.Forms.CheckBox
End Class
