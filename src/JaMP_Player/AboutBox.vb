Namespace JaMP_Player
Public Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The program's assembly, also when JaMP's launcher started it.
        Dim Info As New ApplicationServices.AssemblyInfo(GetType(AboutBox).Assembly)
        ' The caption and the product label both show the assembly's title, read from its
        ' attributes each time the box loads.
        Me.Text = "About " & Info.Title
        LabelProductName.Text = Info.Title
        ' Version.ToString gives all four parts, as in Version 1.0.0.0.
        LabelVersion.Text = "Version " & Info.Version.ToString
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
End Namespace
