Imports UserControl

Partial Class MainForm2
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelSlot01 As myLabel
    Friend WithEvents LabelSlot02 As myLabel
    Friend WithEvents LabelSlot032 As myLabel
    Friend WithEvents LabelSlot042 As myLabel
    Friend WithEvents LabelSlot052 As myLabel
    Friend WithEvents LabelSlot062 As myLabel
    Friend WithEvents LabelSlot07 As myLabel
    Friend WithEvents LabelSlot082 As myLabel
    Friend WithEvents LabelSlot092 As myLabel
    Friend WithEvents LabelSlot10 As myLabel
    Friend WithEvents LabelSlot112 As myLabel
    Friend WithEvents LabelSlot123 As myLabel
    Friend WithEvents LabelSlot133 As myLabel
    Friend WithEvents LabelSlot143 As myLabel
    Friend WithEvents LabelSlot153 As myLabel
    Friend WithEvents LabelSlot163 As myLabel
    Friend WithEvents LabelSlot173 As myLabel
    Friend WithEvents LabelSlot183 As myLabel
    Friend WithEvents LabelSlot193 As myLabel
    Friend WithEvents LabelSlot202 As myLabel
    Friend WithEvents LabelSlot21 As myLabel
    Friend WithEvents LabelSlot22 As myLabel
    Friend WithEvents LabelSlot23 As myLabel
    Friend WithEvents LabelSlot24 As myLabel
    Friend WithEvents LabelSlot25 As myLabel
    Friend WithEvents LabelSlot26 As myLabel
    Friend WithEvents LabelSlot27 As myLabel
    Friend WithEvents LabelSlot28 As myLabel
    Friend WithEvents LabelSlot29 As myLabel
    Friend WithEvents LabelSlot30 As myLabel
    Friend WithEvents LabelSlot31 As myLabel
    Friend WithEvents LabelSlot32 As myLabel
    Friend WithEvents LabelSlot33 As myLabel
    Friend WithEvents LabelSlot34 As myLabel
    Friend WithEvents LabelSlot35 As myLabel
    Friend WithEvents LabelSlot36 As myLabel
    Friend WithEvents LabelSlot37 As myLabel
    Friend WithEvents LabelSlot38 As myLabel
    Friend WithEvents LabelSlot39 As myLabel
    Friend WithEvents LabelSlot40 As myLabel
    Friend WithEvents LabelSlot41 As myLabel
    Friend WithEvents LabelSlot42 As myLabel
    Friend WithEvents LabelSlot43 As myLabel
    Friend WithEvents LabelSlot44 As myLabel
    Friend WithEvents LabelSlot45 As myLabel
    Friend WithEvents LabelSlot46 As myLabel
    Friend WithEvents LabelSlot47 As myLabel
    Friend WithEvents LabelSlot48 As myLabel
    Friend WithEvents LabelSlot49 As myLabel
    Friend WithEvents LabelSlot50 As myLabel
    Friend WithEvents LabelSlot51 As myLabel
    Friend WithEvents MyLabel56 As myLabel
    Friend WithEvents MyLabel57 As myLabel
End Class
