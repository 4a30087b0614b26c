' Shows a welcome form that hides its purchase prompt when the program is registered and offers
' three links: create a System Restore point, open System Properties, or open the purchase link.
' Creating a restore point asks for confirmation first and shows a wait cursor while it runs. If
' creation fails, the user is offered System Properties (sysdm.cpl) so System Restore can be
' enabled before trying again.
Imports W7MPCL

Namespace Windows7Manager
Public Class frmWelcome

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmWelcome_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Registered users lose the unregistered label and buy link. Otherwise both keep their
        ' designer visibility.
        If IsRegistered Then
            Me.lblUnRegistered.Visible = False
            Me.llBuyNow.Visible = False
            Exit Sub
        End If

    End Sub


    Private Sub llCreateSystemRestorePoint_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llCreateSystemRestorePoint.LinkClicked

        ' Any answer other than Yes cancels before the cursor changes.
        If MessageBox.Show("Would you like to create a System Restore point before making any changes?", SoftwareInfo.ProductVersion, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' The restore point description is the application title and product version joined by a
        ' space. The Boolean result picks the success or failure branch.
        If SystemRestore.CreateSystemPoint(My.Application.Info.Title & " " & SoftwareInfo.ProductVersion) Then
            MessageBox.Show(My.Application.Info.Title & " " & SoftwareInfo.ProductVersion & ": System Restore point created successfully.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' The code does not retry by itself. The user must click the link again after enabling
            ' System Restore.
            If MessageBox.Show("Failed to create the system restore point, would you like to ensure system restore is enabled and try again?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                Try
                    Process.Start(Environment.SystemDirectory & "\sysdm.cpl")
                Catch ex As Exception
                    ' A failure to open the control panel is reported in a message box rather than
                    ' ending the handler.
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub llRestoreSystem_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llRestoreSystem.LinkClicked

        Me.Cursor = Cursors.WaitCursor

        Try
            ' The empty Catch means any launch failure is dropped, so the cursor reset below is
            ' still reached.
            Process.Start(Environment.SystemDirectory & "\sysdm.cpl")
        Catch
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub llBuyNow_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llBuyNow.LinkClicked

        Me.Cursor = Cursors.WaitCursor

        Try
            Process.Start(SoftwareInfo.MyBuyNowLink)
        Catch
        End Try

        Me.Cursor = Cursors.Default

    End Sub
End Class
End Namespace
