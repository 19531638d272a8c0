Option Strict Off
Option Explicit On
''' <summary>
''' Licence dialog. Its result is left in Tag: 0 means declined and 1 means accepted. The buttons
''' hide the form instead of closing it, so the caller can still read Tag after the dialog
''' disappears.
''' </summary>
Public Class Frm_EULA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load runs only the first time this instance is shown. The buttons only hide the form and
    ''' closing is always cancelled, so showing the same instance again skips this handler. Tag is
    ''' then not reset to 0, and the text is not rebuilt.
    ''' </summary>
    Private Sub Frm_EULA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' temp_str collects the whole agreement, and it is written to the text box in a single
        ' assignment at the end, so the box is filled once rather than once per section.
        Dim temp_str As String
        ' Tag starts at 0, so anything short of pressing the accept button reads as declined.
        Me.Tag = 0
        ' This text replaces the one-line text set in the designer. Each section ends with vbCrLf
        ' so it starts on its own line in the read-only box.
        temp_str = "This agreement covers one (1) installation and use of the ELDENIA ScopeComm Program" & vbCrLf
        ' Both operands of + are strings, so + joins them here. & binds more loosely than +, so
        ' vbCrLf is added after the join, which gives the same text as using & throughout.
        temp_str = temp_str + "This program is to be provided, updated, and installed on one domain per license agreement. For multiple domains, each installation must be issued a new license & key and abide by the terms below. All licenses and keys are managed and registered. Any license shown running on more than one (1) registered IP address will be terminated without refund." & vbCrLf
        temp_str = temp_str + "Notice to User:" & vbCrLf
        temp_str = temp_str + "This End User License Agreement (EULA) is a CONTRACT between you (either an individual or a single entity) and EldeLio, which covers your use of the ScopeComm software product that accompanies this EULA and related software components, which may include associated media, printed materials, and 'online' or electronic documentation. All such software and materials are referred to herein as the 'Software Product.' A software license, issued to a designated user only by EldeLio or its authorized agents, is required for each user of the Software Product. If you do not agree to the terms of this EULA, then do not install or use the Software Product or the Software Product License. By explicitly accepting this EULA, however, or by installing, copying, downloading, accessing, or otherwise using the Software Product and/or Software Product License, you are acknowledging and agreeing to be bound by the following terms:" & vbCrLf
        ' The section numbers exist only inside the text. Nothing else in the form refers to them,
        ' so inserting a section means editing every later heading by hand to keep the numbering
        ' in order.
        temp_str = temp_str + "1. GRANT OF NON-EXCLUSIVE LICENSE." & vbCrLf
        temp_str = temp_str + "(a) Software Product License. The Software Product License, which is issued to a designated user, enables such designated user to use the Software Product on a single domain. Each user on a multi-user server system who uses the Software Product requires an additional Software Product License. You may not modify or create derivative copies of the Software Product License." & vbCrLf
        temp_str = temp_str + "(b) Grant of License. Subject to a validly issued Software Product License, EldeLio grants to you the non-exclusive, non-transferable right for you to use the Software Product on a single domain running a validly licensed copy of the operating system for which the Software Product was designed. You may not modify or create derivative copies of the Software Product. EldeLio retains all rights not expressly granted to you." & vbCrLf
        temp_str = temp_str + "(c) Backup Copy: Software Product. You may make copies of Software Product as reasonably necessary for the use authorized above, including as needed for backup and/or archival purposes. No other copies may be made. Each copy must reproduce all copyright and other proprietary rights notices on or in the Software Product." & vbCrLf
        temp_str = temp_str + "2. INTELLECTUAL PROPERTY RIGHTS RESERVED BY ELDELIO." & vbCrLf
        temp_str = temp_str + "The Software Product is protected by U.S. and international copyright laws, and treaties, as well as other intellectual property laws and treaties. You must not remove or alter any copyright notices on any copies of the Software Product. This Software Product copy is licensed, not sold. Furthermore, this EULA does not grant you any rights in connection with any trademarks or service marks of EldeLio. EldeLio reserves all intellectual property rights, including copyrights, and trademark rights." & vbCrLf
        temp_str = temp_str + "3. NO RIGHT TO TRANSFER." & vbCrLf
        temp_str = temp_str + "You may not rent, lease, lend, or in any way distribute or transfer any rights in this EULA or the Software Product to third parties without EldeLio' written approval and subject to written agreement by the recipient of the terms of this EULA." & vbCrLf
        temp_str = temp_str + "4. PROHIBITION ON REVERSE ENGINEERING, DECOMPILATION, AND DISASSEMBLY." & vbCrLf
        temp_str = temp_str + "You may not reverse engineer, decompile, defeat license encryption mechanisms, or disassemble the Software Product or Software Product License except and only to the extent that such activity is expressly permitted by applicable law notwithstanding this limitation." & vbCrLf
        temp_str = temp_str + "5. SUPPORT SERVICES." & vbCrLf
        temp_str = temp_str + "EldeLio may provide you with support services related to the Software Product. Use of any such support services is governed by the EldeLio polices and programs described in 'online' documentation and/or other EldeLio -provided materials. Any supplemental software code or related materials that EldeLio provides to you as part of the support services is to be considered part of the Software Product and is subject to the terms and conditions of this EULA. With respect to any technical information you provide to EldeLio as part of the support services, EldeLio may use such information for its business purposes without restriction, including for product support and development. EldeLio will not use such technical information in a form that personally identifies you." & vbCrLf
        temp_str = temp_str + "6. TERMINATION WITHOUT PREJUDICE TO ANY OTHER RIGHTS." & vbCrLf
        temp_str = temp_str + "EldeLio may terminate this EULA if you fail to comply with any term or condition of this EULA. In such event, Licensee agrees to return to Licensor or to destroy all copies of the Software upon termination of the License." & vbCrLf
        temp_str = temp_str + "7. NO WARRANTIES." & vbCrLf
        temp_str = temp_str + "You accept the software product and software product license 'as is,' and EldeLio (and its third party suppliers and licensors) make no warranty as to its use, performance, or otherwise. To the maximum extent permitted by applicable law, EldeLio (and its third party suppliers and licensors) disclaim all other representations, warranties, and conditions, express, implied, statutory, or otherwise, including, but not limited to, implied warranties or conditions of merchantability, satisfactory quality, fitness for a particular purpose, title, and non-infringement. The entire risk arising out of use or performance of the software product remains with you." & vbCrLf
        temp_str = temp_str + "8. LIMITATION OF LIABILITY." & vbCrLf
        temp_str = temp_str + "This limitation of liability is to the maximum extent permitted by applicable law. In no event shall EldeLio (or its third party suppliers and licensors) be liable for any costs of substitute products or services, or for any special, incidental, indirect, or consequential damages whatsoever (including, without limitation, damages for loss of business profits, business interruption, or loss of business information) arising out of this EULA or the use of or inability to use the software product or the failure to provide support services, even if EldeLio has been advised of the possibility of such damages. In any case, EldeLio's (and its third party suppliers' and licensors') entire liability arising out of this EULA shall be limited to the amount actually paid by you for the software product; provided, however, that if you have entered into a EldeLio support services agreement, EldeLio 's entire liability regarding support services shall be governed by the terms of that agreement." & vbCrLf
        temp_str = temp_str + "9. GOVERNING LAW; ENTIRE AGREEMENT." & vbCrLf
        temp_str = temp_str + "This EULA is governed by the laws of the Commonwealth of Maryland, U.S.A., excluding the application of its conflict of law rules. The United Nations Convention for the International Sale of Goods shall not apply. This EULA is the entire agreement between us and supersedes any other communications or advertising with respect to the Software Product; this EULA may be modified only by written agreement signed by authorized representatives of you and EldeLio." & vbCrLf
        temp_str = temp_str + "10. CONTACT(Information)" & vbCrLf
        temp_str = temp_str + "If you have any questions about this EULA, or if you want to contact EldeLio for any reason, please direct all correspondence to:" & vbCrLf
        ' The contact line is the last section. Only the trailing line break below is appended
        ' after it.
        temp_str = temp_str + "EldeLio, 100 Sample Road, Exampletown, MD 00000, support@(vendor.example)" & vbCrLf
        ' The extra line break leaves a blank line after the last section.
        temp_str = temp_str + vbCrLf
        ' Assigning Text replaces the box's whole contents, so the agreement cannot appear twice
        ' even if this code were run again on the same form.
        Me.Txt_Box1.Text = temp_str
    End Sub

    ''' <summary>
    ''' This also runs when Escape is pressed, because this button is the form's CancelButton.
    ''' </summary>
    Private Sub Btn_No_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_No.Click
        ' Tag is set to 0 explicitly instead of relying on the value from Load. An earlier
        ' acceptance may have left 1 in Tag if this hidden instance was shown again.
        Me.Tag = 0
        ' Hiding hands control back to the caller, which reads Tag next. Closing would be refused
        ' by the Closing handler anyway, so Hide is the only way to dismiss the form.
        Me.Hide()
    End Sub

	''' <summary>
	''' Tag becomes 1 only in this handler. A user click reaches it only while the tick box keeps
	''' the button enabled, so an accepted result means the box was ticked when the button was
	''' pressed.
	''' </summary>
	Private Sub Btn_Yes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Yes.Click
		' Tag is an Object, so the 1 is stored as a boxed Integer. With Option Strict Off, a
		' caller comparing Tag with 0 or 1 gets a late-bound numeric comparison.
		Me.Tag = 1
		' Accepting leaves by the same path as declining. The value left in Tag is the only
		' difference between the two outcomes.
		Me.Hide()
	End Sub

	''' <summary>
	''' Every close request is cancelled, so the form object and its Tag stay alive for the caller.
	''' The title-bar close button therefore leaves the dialog open, and the two buttons are the
	''' only way out.
	''' </summary>
	Private Sub Frm_EULA_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Cancel is set without any condition, so a Close call made from code is refused as well
        ' as the title-bar button. The form is therefore never disposed by closing, and its Tag
        ' stays readable for as long as the caller holds the instance.
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Btn_Yes starts disabled in the designer and follows the tick box both ways, so unticking the
    ''' box takes the accept option away again.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' This handler runs on every change of Checked, whether from a click or from code. Setting
        ' CheckBox1.Checked elsewhere therefore also enables or disables the accept button.
        If CheckBox1.Checked = True Then
            ' For example, ticking the box enables Btn_Yes. Ticking and then unticking it leaves
            ' Enabled as False again, so a click on Btn_Yes cannot set Tag to 1.
            Btn_Yes.Enabled = True
        Else
            ' Btn_No is never touched here, so declining stays possible whether or not the box is
            ' ticked.
            Btn_Yes.Enabled = False
        End If
    End Sub
End Class
