Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Public WithEvents btnBkupRest_PICS As System.Windows.Forms.Button
    Public WithEvents btnPassWD_PICS As System.Windows.Forms.Button
    Public WithEvents btnCtrl_PICS As System.Windows.Forms.Button
    Public WithEvents btnEnd_PICS As System.Windows.Forms.Button
    Public WithEvents btnMenuPrv_PICS As System.Windows.Forms.Button
    Public WithEvents btnMenuPRT_PICS As System.Windows.Forms.Button
    Public WithEvents grpDEPT_PICS As System.Windows.Forms.GroupBox
    Public WithEvents optDeptDECK_PICS As System.Windows.Forms.RadioButton
    Public WithEvents optDeptENG_PICS As System.Windows.Forms.RadioButton
    Public WithEvents lblGuide1_PICS As System.Windows.Forms.Label
    Public WithEvents lblGuide2_PICS As System.Windows.Forms.Label
    Public WithEvents grpEveryday_PICS As System.Windows.Forms.GroupBox
    Public WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Public WithEvents btnChkSTP_PICS As System.Windows.Forms.Button
    Public WithEvents btnInpWR_PICS As System.Windows.Forms.Button
    Public WithEvents btnApvWR_PICS As System.Windows.Forms.Button
    Public WithEvents lblSagyou_PICS As System.Windows.Forms.Label
    Public WithEvents grpFistDay_PICS As System.Windows.Forms.GroupBox
    Public WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Public WithEvents btUpdRH_PICS As System.Windows.Forms.Button
    Public WithEvents btnUpdLTP_PICS As System.Windows.Forms.Button
    Public WithEvents btnModMI_PICS As System.Windows.Forms.Button
    Public WithEvents lblIfNess_PICS As System.Windows.Forms.Label
    Public WithEvents grpNecessary_PICS As System.Windows.Forms.GroupBox
End Class
