Partial Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents fontLayoutPanel As TableLayoutPanel
    Friend WithEvents findFontGroup As GroupBox
    Friend WithEvents cmbFontNameFind As ComboBox
    Friend WithEvents findFontNameLabel As Label
    Friend WithEvents findFontSizeLabel As Label
    Friend WithEvents cmbFontSizeFind As ComboBox
    Friend WithEvents findStyleLabel As Label
    Friend WithEvents findLayoutPanel As TableLayoutPanel
    Friend WithEvents findFormatTab As TabPage
    Friend WithEvents findFormatGroup As GroupBox
    Friend WithEvents findEffectsPanel As Panel
    Friend WithEvents findStylePanel As Panel
    Friend WithEvents findScriptPanel As Panel
    Friend WithEvents findColorPanel As Panel
    Friend WithEvents chkFSup As CheckBox
    Friend WithEvents chkFSub As CheckBox
    Friend WithEvents chkFHidden As CheckBox
    Friend WithEvents chkFAll As CheckBox
    Friend WithEvents chkFDblStr As CheckBox
    Friend WithEvents chkFItalic As CheckBox
    Friend WithEvents chkFSmall As CheckBox
    Friend WithEvents chkFStr As CheckBox
    Friend WithEvents chkFBold As CheckBox
    Friend WithEvents chkFUnder As CheckBox
    Friend WithEvents chkFindInHighlight As CheckBox
    Friend WithEvents chkFEngrave As CheckBox
    Friend WithEvents chkFShadow As CheckBox
    Friend WithEvents chkFEmboss As CheckBox
    Friend WithEvents chkFOutline As CheckBox
    Friend WithEvents replaceLayoutPanel As TableLayoutPanel
    Friend WithEvents grpReplaceFont As GroupBox
    Friend WithEvents replaceFormatLayoutPanel As TableLayoutPanel
    Friend WithEvents label9 As Label
    Friend WithEvents label10 As Label
    Friend WithEvents cmbFontSizeReplace As ComboBox
    Friend WithEvents label11 As Label
    Friend WithEvents cmbFontNameReplace As ComboBox
    Friend WithEvents grpReplaceFormat As GroupBox
    Friend WithEvents panel5 As Panel
    Friend WithEvents chkNormalText As CheckBox
    Friend WithEvents chkRBold As CheckBox
End Class
