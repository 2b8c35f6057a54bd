''' <summary>
''' Enables visual styles and sets the default text rendering before any form is created, calls
''' LicenseManager.LoadLicense, then runs the main form's message loop until that form closes.
''' </summary>
Friend Module Program

    <STAThread>
    Friend Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        LicenseManager.LoadLicense()
        Application.Run(My.Forms.FindReplaceForm)
    End Sub

End Module
