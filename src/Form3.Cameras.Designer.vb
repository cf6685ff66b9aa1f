Partial Class Form3
    Inherits System.Windows.Forms.Form

    Friend WithEvents AnimCam0D As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam0C As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam0B As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam0A As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam09 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam08 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam07 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam06 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam05 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam04 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam03 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam02 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam01 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam00 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam1F As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam1E As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam1D As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam1C As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam1B As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam1A As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam19 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam18 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam17 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam16 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam15 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam14 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam13 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam12 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam11 As System.Windows.Forms.TextBox
End Class
