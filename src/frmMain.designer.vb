Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents Koma83 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma14 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma24 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma34 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma44 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma54 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma64 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma74 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma84 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma15 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma25 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma35 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma45 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma55 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma65 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma75 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma85 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma16 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma26 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma36 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma46 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma56 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma66 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma76 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma86 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma17 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma27 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma37 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma47 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma57 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma67 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma77 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma87 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma18 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma28 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma38 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma48 As System.Windows.Forms.PictureBox
    Friend WithEvents Koma58 As System.Windows.Forms.PictureBox
End Class
