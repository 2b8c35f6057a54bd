Partial Class FindReplaceForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents fontLayoutPanel As TableLayoutPanel
    Friend WithEvents findFontGroup As GroupBox
    Friend WithEvents FindFontNameBox As ComboBox
    Friend WithEvents findFontNameLabel As Label
    Friend WithEvents findFontSizeLabel As Label
    Friend WithEvents FindFontSizeBox As ComboBox
    Friend WithEvents findStyleLabel As Label
    Friend WithEvents findLayoutPanel As TableLayoutPanel
    Friend WithEvents findFormatTab As TabPage
    Friend WithEvents findFormatGroup As GroupBox
    Friend WithEvents findEffectsPanel As Panel
    Friend WithEvents findStylePanel As Panel
    Friend WithEvents findScriptPanel As Panel
    Friend WithEvents findColorPanel As Panel
    Friend WithEvents FindSuperscriptCheck As CheckBox
    Friend WithEvents FindSubscriptCheck As CheckBox
    Friend WithEvents FindHiddenCheck As CheckBox
    Friend WithEvents FindAllCheck As CheckBox
    Friend WithEvents FindDoubleStrikeCheck As CheckBox
    Friend WithEvents FindItalicCheck As CheckBox
    Friend WithEvents FindSmallCapsCheck As CheckBox
    Friend WithEvents FindStrikeCheck As CheckBox
    Friend WithEvents FindBoldCheck As CheckBox
    Friend WithEvents FindUnderlineCheck As CheckBox
    Friend WithEvents FindInHighlightCheck As CheckBox
    Friend WithEvents FindEngraveCheck As CheckBox
    Friend WithEvents FindShadowCheck As CheckBox
    Friend WithEvents FindEmbossCheck As CheckBox
    Friend WithEvents FindOutlineCheck As CheckBox
    Friend WithEvents replaceLayoutPanel As TableLayoutPanel
    Friend WithEvents ReplaceFontGroup As GroupBox
    Friend WithEvents replaceFormatLayoutPanel As TableLayoutPanel
    Friend WithEvents label9 As Label
    Friend WithEvents label10 As Label
    Friend WithEvents ReplaceFontSizeBox As ComboBox
    Friend WithEvents label11 As Label
    Friend WithEvents ReplaceFontNameBox As ComboBox
    Friend WithEvents ReplaceFormatGroup As GroupBox
    Friend WithEvents panel5 As Panel
    Friend WithEvents NormalTextCheck As CheckBox
    Friend WithEvents ReplaceBoldCheck As CheckBox
End Class
