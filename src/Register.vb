Imports System.IO

Public Class Register

#Region "Form Events"

    ''' <summary>
    ''' Version's designer text is a format string that is filled in here, so Major 2, Minor 5 shows
    ''' "Version 2.05". It is overwritten in place, so a second load would find no placeholders
    ''' left.
    ''' </summary>
    Private Sub Register_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Display the application title.
        Dim ApplicationTitle As String
        ' An empty title falls back to the assembly name without its extension.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.ApplicationTitle.Text = ApplicationTitle

        ' Display the version and copyright information.
        Me.Version.Text = System.String.Format(Me.Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        Me.Copyright.Text = My.Application.Info.Copyright

        ' Tooltips only show when the user's ToolTips setting is on.
        ToolTipRegister.Active = My.Settings.ToolTips

    End Sub

#End Region

#Region "Form Controls"

    ''' <summary>
    ''' The button's caption is its state, set by the licence boxes: "Back" when untouched, "Clear"
    ''' once any box is edited, "Register" once all five hold 5 characters. Renaming a caption
    ''' breaks the matching Case.
    ''' </summary>
    Private Sub ButtonBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBack.Click

        ' Select case statement to determine what action this button should take.
        Select Case ButtonBack.Text
            Case "Clear"
                ' Set all of the license key text boxes back to blank.
                TextBoxLic1.Text = ""
                TextBoxLic2.Text = ""
                TextBoxLic3.Text = ""
                TextBoxLic4.Text = ""
                TextBoxLic5.Text = ""
                ' Reset the caption only after the boxes are blanked. Blanking fires their
                ' TextChanged handlers, and while the caption is "Back" those handlers would turn
                ' it back to "Clear".
                ButtonBack.Text = "Back"
            Case "Register"
                ' Verify the license key and register QwikSecure if all is OK.
                Dim CRegisterOB As New CRegistration
                ' The key is the five boxes joined with no separator, 25 characters when Register
                ' is showing.
                Dim licKey As String
                ' Build the license key.
                licKey = TextBoxLic1.Text + TextBoxLic2.Text + TextBoxLic3.Text + TextBoxLic4.Text + TextBoxLic5.Text
                ' Check it against the reg codes entry box.
                If CRegisterOB.IsKeyOK(licKey, txtRegCode.Text) = True Then
                    ' Adjust the result label.
                    lblResult.Visible = True
                    lblResult.Text = "Thank You For Purchasing QwikSecure."

                    My.Settings.LicenseKey = licKey

                    ' Close this form and open the main QwikSecure form.
                    MainForm.LinkLabelRegister.Visible = False
                    ' Let the result label repaint before the pause holds up the form.
                    Application.DoEvents()
                    Sleep(3000)
                    MainForm.Show()
                    Me.Close()
                Else
                    ' Adjust the result label.
                    lblResult.Visible = True
                    lblResult.Text = "QwikSecure License Code Is Invalid."
                    Application.DoEvents()
                    Sleep(3000)
                    lblResult.Visible = False
                End If
                ' Remove the entered license code.
                TextBoxLic1.Text = ""
                TextBoxLic2.Text = ""
                TextBoxLic3.Text = ""
                TextBoxLic4.Text = ""
                TextBoxLic5.Text = ""
                ' As with Clear, the caption is reset after the boxes are blanked so the handlers
                ' leave it at "Back".
                ButtonBack.Text = "Back"
            Case "Back"
                ' Return to the main form.
                MainForm.Show()
                Me.Close()
        End Select

    End Sub

    Private Sub LinkLabelPurchase_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelPurchase.LinkClicked

        ' Open the QwikSecure Purchase page in the users default browser.
        Shell("explorer " & My.Settings.PurchaseLink)

    End Sub

    ''' <summary>
    ''' Each box has MaxLength 5. Filling one moves focus to the next, and the caption becomes
    ''' "Register" only while every box holds exactly 5 characters.
    ''' </summary>
    Private Sub TextBoxLic1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxLic1.TextChanged
        ' Let the button clear the entries.
        If ButtonBack.Text = "Back" Then
            ButtonBack.Text = "Clear"
        End If

        ' If the text box is completely filled in then move the focus to the next text box.
        If Len(TextBoxLic1.Text) = 5 Then TextBoxLic2.Focus()
        ' If all of the text boxes are full then enable the code test button.
        If Len(TextBoxLic1.Text) = 5 And _
           Len(TextBoxLic2.Text) = 5 And _
           Len(TextBoxLic3.Text) = 5 And _
           Len(TextBoxLic4.Text) = 5 And _
           Len(TextBoxLic5.Text) = 5 Then
            ButtonBack.Text = "Register"
        End If
    End Sub

    Private Sub TextBoxLic2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxLic2.TextChanged
        ' Let the button clear the entries.
        If ButtonBack.Text = "Back" Then
            ButtonBack.Text = "Clear"
        End If

        ' If the text box is completely filled in then move the focus to the next text box.
        If Len(TextBoxLic2.Text) = 5 Then TextBoxLic3.Focus()
        ' If all of the text boxes are full then enable the code test button.
        If Len(TextBoxLic1.Text) = 5 And _
           Len(TextBoxLic2.Text) = 5 And _
           Len(TextBoxLic3.Text) = 5 And _
           Len(TextBoxLic4.Text) = 5 And _
           Len(TextBoxLic5.Text) = 5 Then
            ButtonBack.Text = "Register"
        End If
    End Sub

    Private Sub TextBoxLic3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxLic3.TextChanged
        ' Let the button clear the entries.
        If ButtonBack.Text = "Back" Then
            ButtonBack.Text = "Clear"
        End If

        ' If the text box is completely filled in then move the focus to the next text box.
        If Len(TextBoxLic3.Text) = 5 Then TextBoxLic4.Focus()
        ' If all of the text boxes are full then enable the code test button.
        If Len(TextBoxLic1.Text) = 5 And _
           Len(TextBoxLic2.Text) = 5 And _
           Len(TextBoxLic3.Text) = 5 And _
           Len(TextBoxLic4.Text) = 5 And _
           Len(TextBoxLic5.Text) = 5 Then
            ButtonBack.Text = "Register"
        End If
    End Sub

    Private Sub TextBoxLic4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxLic4.TextChanged
        ' Let the button clear the entries.
        If ButtonBack.Text = "Back" Then
            ButtonBack.Text = "Clear"
        End If

        ' If the text box is completely filled in then move the focus to the next text box.
        If Len(TextBoxLic4.Text) = 5 Then TextBoxLic5.Focus()
        ' If all of the text boxes are full then enable the code test button.
        If Len(TextBoxLic1.Text) = 5 And _
           Len(TextBoxLic2.Text) = 5 And _
           Len(TextBoxLic3.Text) = 5 And _
           Len(TextBoxLic4.Text) = 5 And _
           Len(TextBoxLic5.Text) = 5 Then
            ButtonBack.Text = "Register"
        End If
    End Sub

    ''' <summary>
    ''' The last box has no next box to move focus to.
    ''' </summary>
    Private Sub TextBoxLic5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxLic5.TextChanged
        ' Let the button clear the entries.
        If ButtonBack.Text = "Back" Then
            ButtonBack.Text = "Clear"
        End If

        ' If all of the text boxes are full then enable the code test button.
        If Len(TextBoxLic1.Text) = 5 And _
           Len(TextBoxLic2.Text) = 5 And _
           Len(TextBoxLic3.Text) = 5 And _
           Len(TextBoxLic4.Text) = 5 And _
           Len(TextBoxLic5.Text) = 5 Then
            ButtonBack.Text = "Register"
        End If
    End Sub

#End Region

End Class
