' Shows an about and registration dialog that checks a typed license key against a fixed value,
' ignoring case and surrounding spaces. A matching key is stored in the per-user settings store,
' and the form then closes. Pressing Enter in the key box and the OK button both run CheckCode,
' which shows messages. Cancel and every form close run CheckB4Close, which saves a matching key
' silently.
Imports System.ComponentModel

Public Class frmAbout
	Private Sub CheckCode()
		If TextBox1.Text.Trim <> "" Then
			' Two entries are accepted here: the fixed key itself, or the same key with a leading
			' t. Either way, the plain key is what gets saved.
			If TextBox1.Text.Trim.ToLower = "TiMe793".ToString.ToLower Or TextBox1.Text.Trim.ToLower = "t" & "TiMe793".ToString.ToLower Then
				SaveSetting("TellTime", "rg", "cd", "TiMe793")
				' Only the plain key opens the registered dialog, and the prefixed variant gets a
				' message box instead.
				If TextBox1.Text.Trim.ToLower = "TiMe793".ToString.ToLower Then
					frmRegistered.ShowDialog()
				Else
					MsgBox("Product successfully registered", MsgBoxStyle.Information, "Registered")
				End If
				UpdateForm()
				Me.Close()
			Else
				MsgBox("Incorrect License Key", MsgBoxStyle.Critical, "Error")
				TextBox1.Select()
			End If
		End If

	End Sub
	Public Sub UpdateForm()

		' Emptying the box here means the FormClosing check that follows finds no key to save a
		' second time.
		TextBox1.Text = ""
		If GetSetting("TellTime", "rg", "cd", "").ToLower = "TiMe793".ToString.ToLower Then
		End If
	End Sub
	Private Sub CheckB4Close()
		If TextBox1.Text.Trim.ToLower = "TiMe793".ToString.ToLower Then

			SaveSetting("TellTime", "rg", "cd", "TiMe793")

		End If

	End Sub
	Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
		If e.KeyCode = Keys.Enter Then
			CheckCode()
		End If


	End Sub

	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		CheckB4Close()
		Me.Close()
	End Sub


	Private Sub frmAbout_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
		' Focus moves to the key box each time the form activates, so the user can type and press
		' Enter at once.
		TextBox1.Select()

	End Sub

	Private Sub frmAbout_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		CheckB4Close()

	End Sub

	Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

	End Sub

	Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
		' An empty or hidden box closes the form, but CheckCode still runs afterwards and does
		' nothing when the text is blank.
		If TextBox1.Visible = False Or TextBox1.Text = "" Then
			Me.Close()
		End If
		CheckCode()

	End Sub

	Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
		System.Diagnostics.Process.Start("https://sites.fastspring.com/brightorchardlabs/instant/tellthetime")
	End Sub

	Private Sub LinkLabel1_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
		System.Diagnostics.Process.Start("http://www.brightorchardlabs.example/")
	End Sub
End Class
