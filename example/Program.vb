' A host application that opens the update wizard: Example.exe <address of the update file>
Module Program
    Sub Main(ByVal args As String())
        System.Windows.Forms.Application.Run(New jalroRa.UpdateWizard("My App", "1.0.0", args(0)))
    End Sub
End Module
