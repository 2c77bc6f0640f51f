Namespace Puzzle
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblT1 As System.Windows.Forms.Label
    Friend WithEvents lblScore As System.Windows.Forms.Label
    Friend WithEvents lblLevelFinishedTotalScore As System.Windows.Forms.Label
    Friend WithEvents lblLevelFinishedHelp As System.Windows.Forms.Label
    Friend WithEvents lblLevelFinishedBad As System.Windows.Forms.Label
    Friend WithEvents lblLevelFinishedClicks As System.Windows.Forms.Label
    Friend WithEvents lblLevelFinishedTimeBonus As System.Windows.Forms.Label
    Friend WithEvents lblLevelFinishedGood As System.Windows.Forms.Label
    Friend WithEvents lblLevelFinishedTitle As System.Windows.Forms.Label
    Friend WithEvents picCloseLevelFinished As System.Windows.Forms.PictureBox
    Friend WithEvents btnClearHOF As System.Windows.Forms.Button
    Friend WithEvents grpSettings As System.Windows.Forms.Panel
    Friend WithEvents lblT20 As System.Windows.Forms.Label
    Friend WithEvents lblT21 As System.Windows.Forms.Label
    Friend WithEvents tabGameStyle As System.Windows.Forms.TabControl
    Friend WithEvents tabNormalGame As System.Windows.Forms.TabPage
    Friend WithEvents tabFreeGame As System.Windows.Forms.TabPage
    Friend WithEvents panMenu As System.Windows.Forms.Panel
    Friend WithEvents chkSoundOn As System.Windows.Forms.CheckBox
    Friend WithEvents lblCopyrights As System.Windows.Forms.Label

End Class
End Namespace
