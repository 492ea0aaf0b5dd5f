Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents PicVal3_1_0_stf1_0 As System.Windows.Forms.PictureBox
    Friend WithEvents PicKtf7_1_Val01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicKtf8_2_Val01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicKtk1_1_Val02 As System.Windows.Forms.PictureBox
    Friend WithEvents PicKtk2_1_Val01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt4_Ktf0_4_Val01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt4_Ktf2_1_Val01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt4_Ktf3_1_Val01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt5_S_Ktf1_1_Val0_0 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt5_S_Ktf2_0_Val0_0 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt5_S_Ktf4_0_Val0_0 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt5_S_Ktf5_1_Val0_0 As System.Windows.Forms.PictureBox
End Class
