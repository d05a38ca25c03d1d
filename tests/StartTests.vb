Imports System.Reflection

Public Class StartTests

    <Fact>
    Sub AcceptingTheLicenceKeepsTheMainWindowOpen()
        ' The program runs the default instance (My.Forms.Form1), the one that Splashscreen answers.
        Dim myForms As Object = GetType(Form1).Assembly.GetType("ContentCatalogerPROlite.My.MyProject") _
            .GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        ' Late-bound access to the default Form1, the same object whose eula_rejected Splashscreen
        ' writes.
        Dim main As Form1 = myForms.Form1
        Dim answer As New Timer With {.Interval = 200}
        ' The timer polls until the licence dialog is open, then stops so it clicks only once, and
        ' presses Accept.
        AddHandler answer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms.OfType(Of Splashscreen)().FirstOrDefault()
                If dialog IsNot Nothing Then
                    answer.Stop()
                    CType(dialog.Controls("btn_Accept"), Button).PerformClick()
                End If
            End Sub
        answer.Start()
        Try
            ' Showing the form brings up the licence dialog, which the timer answers.
            main.Show()
            Assert.True(main.Visible)
            Assert.Equal("ContentCatalogerPROlite v3.20  LITE", main.Text)
            ' After Accept, the flag is False and the window stays visible with the LITE title.
            Assert.False(main.eula_rejected)
        Finally
            answer.Dispose()
            main.Close()
        End Try
    End Sub
End Class
