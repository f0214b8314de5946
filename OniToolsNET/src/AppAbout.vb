Option Strict Off
Option Explicit On 
''' <summary>
''' Borderless about box; the X label in the top corner stands in for the window's close button.
''' </summary>
Public Class AppAbout
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub
#End Region

	Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
		' Disposing closes and releases the form, so this instance cannot be shown again. The
		' result set first lets Mono re-enable the main form, as it does only for a dialog that
		' ends with one.
		Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Dispose()
	End Sub

	Private Sub ButtonClose_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.MouseEnter
		ButtonClose.ForeColor = System.Drawing.Color.LightGray
	End Sub

	Private Sub ButtonClose_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.MouseLeave
		' Restores the designer's SteelBlue after the hover color.
		ButtonClose.ForeColor = System.Drawing.Color.SteelBlue

	End Sub

    Private Sub LinkLabelOniChars_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelOniChars.LinkClicked
        ' Passing a URL to Process.Start opens it in the default browser.
        Process.Start("http://characters.example/")
    End Sub

    Private Sub LinkLabelOniMaster_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelOniMaster.LinkClicked
        Process.Start("http://master.example/")
    End Sub

    Private Sub LinkLabelOniCentral_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelOniCentral.LinkClicked
        Process.Start("http://oni.bungie.org/")
    End Sub
End Class
