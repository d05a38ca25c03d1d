''' <summary>
''' Licence dialog: Accept clears Form1.eula_rejected before closing, while Decline closes and
''' leaves that flag as it was.
''' </summary>
Public Class Splashscreen

    Private Sub btn_Accept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Accept.Click
        Form1.eula_rejected = False
        Me.Close()
    End Sub

    Private Sub btn_Decline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Decline.Click
        Me.Close()
    End Sub
End Class
