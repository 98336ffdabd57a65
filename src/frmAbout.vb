Public Class frmAbout

   ''' <summary>
   ''' Shows the program's title, version and description as the assembly gives them.
   ''' </summary>
   Private Sub frmAbout_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
      Me.Text = "About " & My.Application.Info.Title
      lblTitle.Text = My.Application.Info.Title
      lblVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
      lblDescription.Text = My.Application.Info.Description
   End Sub

   Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
      Me.Close()
   End Sub

End Class
