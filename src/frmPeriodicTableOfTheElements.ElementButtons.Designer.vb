Partial Class frmPeriodicTableOfTheElements
    Inherits System.Windows.Forms.Form

    Friend WithEvents bPT63 As LanbeTec.JalvoNia
    Friend WithEvents bPT62 As LanbeTec.JalvoNia
    Friend WithEvents bPT61 As LanbeTec.JalvoNia
    Friend WithEvents bPT60 As LanbeTec.JalvoNia
    Friend WithEvents bPT59 As LanbeTec.JalvoNia
    Friend WithEvents bPT58 As LanbeTec.JalvoNia
    Friend WithEvents bPT57 As LanbeTec.JalvoNia
    Friend WithEvents bPT118 As LanbeTec.JalvoNia
    Friend WithEvents bPT117 As LanbeTec.JalvoNia
    Friend WithEvents bPT116 As LanbeTec.JalvoNia
    Friend WithEvents bPT115 As LanbeTec.JalvoNia
    Friend WithEvents bPT114 As LanbeTec.JalvoNia
    Friend WithEvents bPT113 As LanbeTec.JalvoNia
    Friend WithEvents bPT112 As LanbeTec.JalvoNia
    Friend WithEvents bPT111 As LanbeTec.JalvoNia
    Friend WithEvents bPT110 As LanbeTec.JalvoNia
    Friend WithEvents bPT109 As LanbeTec.JalvoNia
    Friend WithEvents bPT108 As LanbeTec.JalvoNia
    Friend WithEvents bPT107 As LanbeTec.JalvoNia
    Friend WithEvents bPT106 As LanbeTec.JalvoNia
    Friend WithEvents bPT105 As LanbeTec.JalvoNia
    Friend WithEvents bPT104 As LanbeTec.JalvoNia
    Friend WithEvents bPT88 As LanbeTec.JalvoNia
    Friend WithEvents bPT87 As LanbeTec.JalvoNia
    Friend WithEvents bPT86 As LanbeTec.JalvoNia
    Friend WithEvents bPT85 As LanbeTec.JalvoNia
    Friend WithEvents bPT84 As LanbeTec.JalvoNia
    Friend WithEvents bPT83 As LanbeTec.JalvoNia
    Friend WithEvents bPT82 As LanbeTec.JalvoNia
    Friend WithEvents bPT81 As LanbeTec.JalvoNia
    Friend WithEvents bPT80 As LanbeTec.JalvoNia
    Friend WithEvents bPT79 As LanbeTec.JalvoNia
    Friend WithEvents bPT78 As LanbeTec.JalvoNia
    Friend WithEvents bPT77 As LanbeTec.JalvoNia
    Friend WithEvents bPT76 As LanbeTec.JalvoNia
    Friend WithEvents bPT75 As LanbeTec.JalvoNia
    Friend WithEvents bPT74 As LanbeTec.JalvoNia
    Friend WithEvents bPT73 As LanbeTec.JalvoNia
    Friend WithEvents bPT72 As LanbeTec.JalvoNia
    Friend WithEvents bPT56 As LanbeTec.JalvoNia
    Friend WithEvents bPT55 As LanbeTec.JalvoNia
    Friend WithEvents bPT54 As LanbeTec.JalvoNia
    Friend WithEvents bPT53 As LanbeTec.JalvoNia
    Friend WithEvents bPT52 As LanbeTec.JalvoNia
    Friend WithEvents bPT51 As LanbeTec.JalvoNia
    Friend WithEvents bPT50 As LanbeTec.JalvoNia
    Friend WithEvents bPT49 As LanbeTec.JalvoNia
    Friend WithEvents bPT48 As LanbeTec.JalvoNia
    Friend WithEvents bPT47 As LanbeTec.JalvoNia
    Friend WithEvents bPT46 As LanbeTec.JalvoNia
    Friend WithEvents bPT45 As LanbeTec.JalvoNia
    Friend WithEvents bPT44 As LanbeTec.JalvoNia

End Class
