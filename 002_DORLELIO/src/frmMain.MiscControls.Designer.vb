Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Public WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Public WithEvents grpNecessary_SBS As System.Windows.Forms.GroupBox
    Public WithEvents btnUpload As System.Windows.Forms.Button
    Public WithEvents btnLCA As System.Windows.Forms.Button

End Class
