Public Class frmSetup

   ''' <summary>
   ''' Runs on every close, not only after saving, so without a save the main window gets back the
   ''' texts it already had. Each checkbox picks which of its two texts the matching status label
   ''' shows.
   ''' </summary>
   Private Sub frmSetup_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
      'update the main form status labels with the current text
      If frmMain.chkDtrA.Checked = True Then
         'DTR is HIGH
         frmMain.lblDtrStatusA.Text = gstrUserDtrHighA
      ElseIf frmMain.chkDtrA.Checked = False Then
         'DTR is LOW
         frmMain.lblDtrStatusA.Text = gstrUserDtrLowA
      End If
      If frmMain.chkRtsA.Checked = True Then
         'RTS is high
         frmMain.lblRtsStatusA.Text = gstrUserRtsHighA
      ElseIf frmMain.chkRtsA.Checked = False Then
         'RTS is low
         frmMain.lblRtsStatusA.Text = gstrUserRtsLowA
      End If

      If frmMain.chkDtrB.Checked = True Then
         'DTR is HIGH
         frmMain.lblDtrStatusB.Text = gstrUserDtrHighB
      ElseIf frmMain.chkDtrB.Checked = False Then
         'DTR is LOW
         frmMain.lblDtrStatusB.Text = gstrUserDtrLowB
      End If
      If frmMain.chkRtsB.Checked = True Then
         'RTS is high
         frmMain.lblRtsStatusB.Text = gstrUserRtsHighB
      ElseIf frmMain.chkRtsB.Checked = False Then
         'RTS is low
         frmMain.lblRtsStatusB.Text = gstrUserRtsLowB
      End If
   End Sub

   ''' <summary>
   ''' A saved text longer than 28 characters still loads in full here, because the box limit only
   ''' applies to typing.
   ''' </summary>
   Private Sub frmSetup_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
      'set labels to the current text
      txtDtrHighA.Text = gstrUserDtrHighA
      txtDtrLowA.Text = gstrUserDtrLowA
      txtRtsHighA.Text = gstrUserRtsHighA
      txtRtsLowA.Text = gstrUserRtsLowA
      txtDtrHighB.Text = gstrUserDtrHighB
      txtDtrLowB.Text = gstrUserDtrLowB
      txtRtsHighB.Text = gstrUserRtsHighB
      txtRtsLowB.Text = gstrUserRtsLowB

   End Sub

   ''' <summary>
   ''' An empty box falls back to its default text, but a box holding only spaces is not empty and
   ''' is kept as typed. The globals must be set before the form closes, because the closing handler
   ''' reads them to refresh the main window.
   ''' </summary>
   Private Sub btnSet_Click(sender As System.Object, e As System.EventArgs) Handles btnSet.Click
      'transfer the new text to the global variables that contains the label text
      'need to watch for blank text box
      If txtDtrHighA.Text = "" Then
         ' Keep these default texts the same as the ones the reset buttons put in the boxes.
         gstrUserDtrHighA = "DTR Set Active High"
      Else
         gstrUserDtrHighA = txtDtrHighA.Text
      End If
      If txtDtrLowA.Text = "" Then
         gstrUserDtrLowA = "DTR Set Active Low"
      Else
         gstrUserDtrLowA = txtDtrLowA.Text
      End If

      If txtRtsHighA.Text = "" Then
         gstrUserRtsHighA = "RTS Set Active High"
      Else
         gstrUserRtsHighA = txtRtsHighA.Text
      End If
      If txtRtsLowA.Text = "" Then
         gstrUserRtsLowA = "RTS Set Active Low"
      Else
         gstrUserRtsLowA = txtRtsLowA.Text
      End If

      'save to user settings
      My.Settings.MyDtrHighA = gstrUserDtrHighA
      ' Settings are written only after the empty check, so an empty string is never stored.
      My.Settings.MyDtrLowA = gstrUserDtrLowA
      My.Settings.MyRtsHighA = gstrUserRtsHighA
      My.Settings.MyRtsLowA = gstrUserRtsLowA

      If txtDtrHighB.Text = "" Then
         gstrUserDtrHighB = "DTR Set Active High"
      Else
         gstrUserDtrHighB = txtDtrHighB.Text
      End If
      If txtDtrLowB.Text = "" Then
         gstrUserDtrLowB = "DTR Set Active Low"
      Else
         gstrUserDtrLowB = txtDtrLowB.Text
      End If

      If txtRtsHighB.Text = "" Then
         gstrUserRtsHighB = "RTS Set Active High"
      Else
         gstrUserRtsHighB = txtRtsHighB.Text
      End If
      If txtRtsLowB.Text = "" Then
         gstrUserRtsLowB = "RTS Set Active Low"
      Else
         gstrUserRtsLowB = txtRtsLowB.Text
      End If

      'save to user settings
      My.Settings.MyDtrHighB = gstrUserDtrHighB
      My.Settings.MyDtrLowB = gstrUserDtrLowB
      My.Settings.MyRtsHighB = gstrUserRtsHighB
      My.Settings.MyRtsLowB = gstrUserRtsLowB
      'save to user settings on disk
      My.Settings.Save()


      'then close
      Me.Close()
   End Sub

   ''' <summary>
   ''' Fills only the port A boxes; nothing is stored until Save and Exit.
   ''' </summary>
   Private Sub btnDefaultsA_Click(sender As System.Object, e As System.EventArgs) Handles btnDefaultsA.Click
      'revert all of the labels back to the original defaults
      txtDtrHighA.Text = "DTR Set Active High"
      txtDtrLowA.Text = "DTR Set Active Low"
      txtRtsHighA.Text = "RTS Set Active High"
      txtRtsLowA.Text = "RTS Set Active Low"

   End Sub

   ''' <summary>
   ''' Fills only the port B boxes; nothing is stored until Save and Exit.
   ''' </summary>
   Private Sub btnDefaultsB_Click(sender As System.Object, e As System.EventArgs) Handles btnDefaultsB.Click
      'revert all of the labels back to the original defaults
      txtDtrHighB.Text = "DTR Set Active High"
      txtDtrLowB.Text = "DTR Set Active Low"
      txtRtsHighB.Text = "RTS Set Active High"
      txtRtsLowB.Text = "RTS Set Active Low"
   End Sub

End Class
