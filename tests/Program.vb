Imports System.Reflection
Imports ComSwitcherII

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program through its own entry point, in the working folder that comports.sh made
''' with COM1 and COM2, and runs a test's steps once the main window is up.
''' </summary>
Friend Module Program

    Friend ReadOnly gstrPortFolder As String = Environment.GetEnvironmentVariable("PWD")

    ''' <summary>
    ''' Runs the program on a thread of its own, as a new start, until its main window closes. The
    ''' steps run in the window's message loop; the window is closed after them if they left it
    ''' open. Tells whether a message box captioned strMessage showed (it is closed at once).
    ''' </summary>
    Friend Function Run(Optional steps As Action(Of frmMain) = Nothing, Optional strFolder As String = Nothing,
                        Optional strMessage As String = Nothing) As Boolean
        Dim failure As Exception = Nothing
        Dim blnStepsRan As Boolean = False
        Dim blnSeen As Boolean = False
        Dim thrProgram As New Threading.Thread(
            Sub()
                Dim tmrSteps As New Timer With {.Interval = 50, .Enabled = steps IsNot Nothing}
                AddHandler tmrSteps.Tick,
                    Sub()
                        ' Mono keeps a window closed during its Load in OpenForms: take the one on screen.
                        Dim main As frmMain = Application.OpenForms.OfType(Of frmMain).FirstOrDefault(Function(frm) frm.Visible)
                        If main Is Nothing Then Exit Sub
                        tmrSteps.Stop()
                        blnStepsRan = True
                        Try
                            steps(main)
                        Catch ex As Exception
                            failure = ex
                        End Try
                        If Not main.IsDisposed Then main.Close()
                    End Sub
                Using box As New MessageCatcher(strMessage)
                    Try
                        GetType(frmMain).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
                    Catch ex As TargetInvocationException
                        failure = ex.InnerException
                    End Try
                    blnSeen = box.Seen
                End Using
                tmrSteps.Dispose()
            End Sub)
        IO.Directory.SetCurrentDirectory(If(strFolder, gstrPortFolder))
        thrProgram.SetApartmentState(Threading.ApartmentState.STA)
        thrProgram.Start()
        thrProgram.Join()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        If steps IsNot Nothing AndAlso Not blnStepsRan Then Throw New InvalidOperationException("The main window closed before the steps ran.")
        Return blnSeen
    End Function

    ''' <summary>
    ''' One of the main window's parts by name, such as "cboComPort" & "A".
    ''' </summary>
    Friend Function Part(Of T)(main As frmMain, strName As String) As T
        Return GetType(frmMain).GetProperty(strName, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(main)
    End Function

    ''' <summary>
    ''' A user's click, for controls such as check boxes that have no PerformClick.
    ''' </summary>
    Friend Sub ClickOn(ctl As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, {EventArgs.Empty})
    End Sub

End Module

''' <summary>
''' Closes the modal message box with the given caption as soon as it shows, and tells whether it
''' did.
''' </summary>
Friend Class MessageCatcher
    Implements IDisposable

    Private ReadOnly mstrCaption As String
    Private WithEvents mtmrPoll As New Timer With {.Interval = 50, .Enabled = True}
    Friend Seen As Boolean

    Friend Sub New(strCaption As String)
        mstrCaption = strCaption
    End Sub

    Private Sub mtmrPoll_Tick(sender As Object, e As EventArgs) Handles mtmrPoll.Tick
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If frm.Text = mstrCaption Then
                Seen = True
                frm.Close()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mtmrPoll.Dispose()
    End Sub

End Class
