Partial Class frmMain
	Inherits System.Windows.Forms.Form

	'--メニューSBS

	'--メニューHQS
	Public WithEvents btnEND_HQS As System.Windows.Forms.Button
	Public WithEvents btnMenuPRV_HQS As System.Windows.Forms.Button
	Public WithEvents btnMenuPRT_HQS As System.Windows.Forms.Button
	Public WithEvents grpDEPT_HQS As System.Windows.Forms.GroupBox
	Public WithEvents optDeptDECK_HQS As System.Windows.Forms.RadioButton
	Public WithEvents optDeptENG_HQS As System.Windows.Forms.RadioButton
	Public WithEvents grpNecessary_HQS As System.Windows.Forms.GroupBox
	Public WithEvents btnBkupRest_HQS As System.Windows.Forms.Button
	Public WithEvents btnPassWD_HQS As System.Windows.Forms.Button
	Public WithEvents btnCtrl_HQS As System.Windows.Forms.Button
	Public WithEvents grpFistDay_HQS As System.Windows.Forms.GroupBox
	Public WithEvents PictureBox10 As System.Windows.Forms.PictureBox
	Public WithEvents PictureBox8 As System.Windows.Forms.PictureBox
	Public WithEvents PictureBox7 As System.Windows.Forms.PictureBox
	Public WithEvents btnEXP_HQS As System.Windows.Forms.Button
	Public WithEvents PictureBox9 As System.Windows.Forms.PictureBox
	Public WithEvents btnIMP_HQS As System.Windows.Forms.Button
	Public WithEvents btnApvLTP_HQS As System.Windows.Forms.Button
	Public WithEvents btnInpCC_HQS As System.Windows.Forms.Button
	Public WithEvents btnCfmWR_HQS As System.Windows.Forms.Button
	Public WithEvents lblGuide2_HQS As System.Windows.Forms.Label
	Public WithEvents lblGuide1_HQS As System.Windows.Forms.Label
	Public WithEvents btnBkupRest_SBS As System.Windows.Forms.Button
	Public WithEvents btnPassWD_SBS As System.Windows.Forms.Button
	Public WithEvents btnCtrl_SBS As System.Windows.Forms.Button
	Public WithEvents grpRecv_SBS As System.Windows.Forms.GroupBox
	Public WithEvents btnIMP_SBS As System.Windows.Forms.Button
	Public WithEvents grpFistDay_SBS As System.Windows.Forms.GroupBox
	Public WithEvents PictureBox6 As System.Windows.Forms.PictureBox
	Public WithEvents PictureBox5 As System.Windows.Forms.PictureBox
	Public WithEvents PictureBox4 As System.Windows.Forms.PictureBox
	Public WithEvents btUpdRH_SBS As System.Windows.Forms.Button
	Public WithEvents btnUpdLTP_SBS As System.Windows.Forms.Button
	Public WithEvents btnModMI_SBS As System.Windows.Forms.Button
End Class
