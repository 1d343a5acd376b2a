Imports POS_Restaurant.Manage
Public Class Setting_print
    Private objacc As New ManageCon
    Private objgen As New General
    Dim EngClass As New EngClass
    ''' <summary>
    ''' Copies the saved printing, VAT and service-charge settings from ShareValue onto the
    ''' controls. The CheckedChanged handlers are already wired, so each Checked assignment here
    ''' also runs its handler, and enabled states and the either-or pairs settle as the values load.
    ''' Some branches also write settings straight back to storage, so opening the form alone can
    ''' change saved values.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ShareValue.POS_language = "English" Then
            EngClass.CheckLang_Setting_print()
        End If
        ' These two captions are set after the English translation step, so they show this text
        ' whatever language was chosen.
        RadioButton1.Text = "1 ชุดรายการอาหาร 1 ตั๋ว"
        RadioButton2.Text = "1 รายการอาหาร 1 ตั๋ว"
        ' With invoices turned off, the receipt and full-receipt options are locked, both print
        ' flags are saved as N at once without waiting for the save button, and VAT is shown as
        ' none with a zero rate.
        If ShareValue.show_invoice = "N" Then
            C_Rec1.Checked = False : C_Rec1.Enabled = False : Panel5.Enabled = False
            C_rec2.Checked = False : C_rec2.Enabled = False : Panel6.Enabled = False
            Label11.Enabled = False : Label9.Enabled = False : Label2.Enabled = False : NumericUpDown5.Enabled = False : NumericUpDown4.Enabled = False : Label10.Enabled = False : Panel7.Enabled = False
            ' Written to both storage and ShareValue, so the rest of the program sees the change
            ' even if the user then leaves through the cancel button.
            ShareValue.Full_Receipt_Print = "N" : UpdateAppSettings("Full_Receipt_Print", "N")
            ShareValue.Receipt_Print = "N" : UpdateAppSettings("Receipt_Print", "N")
            chk7.Enabled = False : chk8.Enabled = False
            ' Bill printing enables its language pair and the three bill logo choices;
            ' C_printbill_CheckedChanged applies the same rule when the user toggles the box.
            If ShareValue.Bill_Print = "Y" Then
                C_printbill.Checked = True : chk3.Enabled = True : chk4.Enabled = True : logo1.Enabled = True : logo2.Enabled = True : RadioButton5.Enabled = True
            Else
                C_printbill.Checked = False : chk3.Enabled = False : chk4.Enabled = False : logo1.Enabled = False : logo2.Enabled = False : RadioButton5.Enabled = False
            End If
            '--------------------Logo-------------------------
            If ShareValue.PrintLogo = "Y" Then
                ' PrintLogo has three codes: Y selects logo1, T selects RadioButton5, and anything
                ' else, including an empty value, falls to logo2. Checking logo1 here does not
                ' start the logo upload, because logo1_CheckedChanged only acts when the saved
                ' PrintLogo is N.
                logo1.Checked = True : logo2.Checked = False : RadioButton5.Checked = False
            ElseIf ShareValue.PrintLogo = "T" Then
                logo1.Checked = False : logo2.Checked = False : RadioButton5.Checked = True
            Else
                logo1.Checked = False : logo2.Checked = True : RadioButton5.Checked = False
            End If
            '-------------------------------------------
            If ShareValue.Easy_Receipt_Print = "Y" Then
                ' Only C_Rec3 can be on in this branch; C_Rec1 is kept off.
                C_Rec1.Checked = False : C_Rec3.Checked = True : chk5.Enabled = True : chk6.Enabled = True
            Else
                C_Rec1.Checked = False : C_Rec3.Checked = False : chk5.Enabled = False : chk6.Enabled = False
            End If


            ' These controls change on screen only. The stored Vat_Type and Vat_Percent stay as
            ' they were until the save button writes N and 0 from them.
            C_VatE.Checked = False : C_VatI.Checked = False : C_VatN.Checked = True
            t_Vatp.Enabled = False : C_Vat_cal.Enabled = False
            RadioButton4.Checked = False : RadioButton3.Checked = True
            t_Vatp.Value = 0
        Else
            C_Rec1.Enabled = True : Panel5.Enabled = True
            C_rec2.Enabled = True : Panel6.Enabled = True
            Label11.Enabled = True : Label9.Enabled = True : Label2.Enabled = True : NumericUpDown5.Enabled = True : NumericUpDown4.Enabled = True : Label10.Enabled = True : Panel7.Enabled = True
            If ShareValue.Bill_Print = "Y" Then
                C_printbill.Checked = True : chk3.Enabled = True : chk4.Enabled = True : logo1.Enabled = True : logo2.Enabled = True : RadioButton5.Enabled = True
            Else
                C_printbill.Checked = False : chk3.Enabled = False : chk4.Enabled = False : logo1.Enabled = False : logo2.Enabled = False : RadioButton5.Enabled = False
            End If
            ' Receipt and easy receipt exclude each other. When Receipt_Print is Y the
            ' easy-receipt box is cleared even if Easy_Receipt_Print is also Y, and the
            ' receipt-logo choice is disabled because it goes with the easy receipt.
            If ShareValue.Receipt_Print = "Y" Then
                C_Rec1.Checked = True : chk7.Enabled = True : chk8.Enabled = True : C_Rec3.Checked = False : chk5.Enabled = False : chk6.Enabled = False
                RadioButton4.Enabled = False : RadioButton3.Enabled = False
            Else
                If ShareValue.Easy_Receipt_Print = "Y" Then
                    C_Rec1.Checked = False : chk7.Enabled = False : chk8.Enabled = False : C_Rec3.Checked = True : chk5.Enabled = True : chk6.Enabled = True
                    RadioButton4.Enabled = True : RadioButton3.Enabled = True
                Else
                    C_Rec1.Checked = False : C_Rec3.Checked = False : chk5.Enabled = False : chk6.Enabled = False : chk7.Enabled = False : chk8.Enabled = False
                    RadioButton4.Enabled = False : RadioButton3.Enabled = False
                End If
            End If

            If ShareValue.Full_Receipt_Print = "Y" Then
                C_rec2.Checked = True : chk9.Enabled = True : chk10.Enabled = True
            Else
                C_rec2.Checked = False : chk9.Enabled = False : chk10.Enabled = False
            End If

            If ShareValue.Vat_Type = "I" Then
                C_VatE.Checked = False : C_VatI.Checked = True : C_VatN.Checked = False
                t_Vatp.Enabled = True : C_Vat_cal.Enabled = True
            ElseIf ShareValue.Vat_Type = "E" Then
                C_VatE.Checked = True : C_VatI.Checked = False : C_VatN.Checked = False
                t_Vatp.Enabled = True : C_Vat_cal.Enabled = True
            Else
                C_VatE.Checked = False : C_VatI.Checked = False : C_VatN.Checked = True
                t_Vatp.Enabled = False : C_Vat_cal.Enabled = False
            End If

            '--------------------Logo-------------------------
            If ShareValue.PrintLogo = "Y" Then
                logo1.Checked = True : logo2.Checked = False : RadioButton5.Checked = False
            ElseIf ShareValue.PrintLogo = "T" Then
                logo1.Checked = False : logo2.Checked = False : RadioButton5.Checked = True
            Else
                logo1.Checked = False : logo2.Checked = True : RadioButton5.Checked = False
            End If
            ' The receipt logo setting is plain Y/N. Checking RadioButton4 here fires its handler,
            ' but that handler's guard needs the saved PrintLogo_recep to be N, so no upload
            ' starts during load.
            If ShareValue.PrintLogo_recep = "Y" Then
                RadioButton4.Checked = True : RadioButton3.Checked = False
            Else
                RadioButton4.Checked = False : RadioButton3.Checked = True
            End If

            '-------------------------------------------
            If ShareValue.Vat_cal = "D" Then
                C_Vat_cal.Text = "คำนวนจากยอดรวมหลังส่วนลดแล้ว"
            Else
                C_Vat_cal.Text = "คำนวนจากยอดรวมก่อนหักส่วนลด"
            End If
            ' Assigning a NumericUpDown value outside its Minimum and Maximum throws, so a stored
            ' percent must lie inside the control's range.
            t_Vatp.Value = ShareValue.Vat_Percent
        End If

        ' In single-language mode, receipt and full-receipt languages are saved as T immediately
        ' and every ticket type shows its T box checked. This block runs after the invoice block,
        ' so its Enabled values for Panel5 and Panel6 replace the ones set there.
        If ShareValue.Enable_2_language = "N" Then
            UpdateAppSettings("Receipt_language", "T") : ShareValue.Receipt_language = "T"
            UpdateAppSettings("Full_Receipt_language", "T") : ShareValue.Full_Receipt_language = "T"
            Panel2.Enabled = False : Panel3.Enabled = False : Panel4.Enabled = False : Panel5.Enabled = False : Panel6.Enabled = False
            chk1.Checked = True : chk2.Checked = False : chk3.Checked = True : chk4.Checked = False : chk5.Checked = True : chk6.Checked = False : chk7.Checked = True : chk8.Checked = False : chk9.Checked = True : chk10.Checked = False
        Else
            Panel2.Enabled = True : Panel3.Enabled = True : Panel4.Enabled = True : Panel5.Enabled = True : Panel6.Enabled = True
            ' Each pair reads one stored code: T checks the first box and any other value checks
            ' the second. The pair handlers keep the two boxes opposite.
            If ShareValue.Bill_language = "T" Then
                chk3.Checked = True : chk4.Checked = False
            Else
                chk3.Checked = False : chk4.Checked = True
            End If
            If ShareValue.Ticket_language = "T" Then
                chk1.Checked = True : chk2.Checked = False
            Else
                chk2.Checked = True : chk1.Checked = False
            End If
            If ShareValue.Easy_Receipt_language = "T" Then
                chk5.Checked = True : chk6.Checked = False
            Else
                chk6.Checked = True : chk5.Checked = False
            End If
            If ShareValue.Receipt_language = "T" Then
                chk7.Checked = True : chk8.Checked = False
            Else
                chk8.Checked = True : chk7.Checked = False
            End If
            If ShareValue.Full_Receipt_language = "T" Then
                chk9.Checked = True : chk10.Checked = False
            Else
                chk10.Checked = True : chk9.Checked = False
            End If
        End If
        ' Copy counts follow the same NumericUpDown range rule as the percentages.
        NumericUpDown1.Value = ShareValue.Ticket_copy
        NumericUpDown2.Value = ShareValue.Bill_copy
        NumericUpDown3.Value = ShareValue.Easy_Receipt_copy
        NumericUpDown4.Value = ShareValue.Receipt_copy
        NumericUpDown5.Value = ShareValue.Full_Receipt_copy

        t_Servicep.Value = ShareValue.SV_Percent
        If ShareValue.SV_Charge = "Y" Then
            C_SV.Checked = True : t_Servicep.Enabled = True : C_SV_cal.Enabled = True
        Else
            C_SV.Checked = False : t_Servicep.Enabled = False : C_SV_cal.Enabled = False
        End If
        ' Uses the same caption-as-value scheme as the VAT basis: D selects the first text and
        ' anything else the second.
        If ShareValue.SV_cal = "D" Then
            C_SV_cal.Text = "คำนวนจากยอดรวมหลังส่วนลดแล้ว"
        Else
            C_SV_cal.Text = "คำนวนจากยอดรวมก่อนหักส่วนลด"
        End If

        ' Demo mode only disables the bill and easy-receipt boxes; their loaded checked state is
        ' still saved by the save button.
        If ShareValue.Demo = "Y" Then
            C_printbill.Enabled = False

            C_Rec3.Enabled = False
        Else
            C_printbill.Enabled = True

            C_Rec3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Turns each control back into a stored code, writes it with UpdateAppSettings and mirrors it
    ''' into ShareValue. It then closes this form and shadow_frm and shows Printer_menu. Every
    ''' setting is written on each save, whether it changed or not.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Checked in the order logo1, RadioButton5, else N, matching the three codes read in Form
        ' load.
        If logo1.Checked = True Then
            Call UpdateAppSettings("PrintLogo", "Y") : ShareValue.PrintLogo = "Y"
        ElseIf RadioButton5.Checked = True Then
            Call UpdateAppSettings("PrintLogo", "T") : ShareValue.PrintLogo = "T"
        Else
            Call UpdateAppSettings("PrintLogo", "N") : ShareValue.PrintLogo = "N"
        End If

        If RadioButton4.Checked = True Then
            Call UpdateAppSettings("PrintLogo_recep", "Y") : ShareValue.PrintLogo_recep = "Y"
        Else
            Call UpdateAppSettings("PrintLogo_recep", "N") : ShareValue.PrintLogo_recep = "N"
        End If

        ' Compares against the caption Form load assigns for code D; any other caption is saved as
        ' T.
        If C_Vat_cal.Text = "คำนวนจากยอดรวมหลังส่วนลดแล้ว" Then
            Call UpdateAppSettings("Vat_cal", "D") : ShareValue.Vat_cal = "D"
        Else
            Call UpdateAppSettings("Vat_cal", "T") : ShareValue.Vat_cal = "T"
        End If
        If C_SV_cal.Text = "คำนวนจากยอดรวมหลังส่วนลดแล้ว" Then
            Call UpdateAppSettings("SV_cal", "D") : ShareValue.SV_cal = "D"
        Else
            Call UpdateAppSettings("SV_cal", "T") : ShareValue.SV_cal = "T"
        End If
        ' Each language is decided by the second box of its pair alone: unchecked saves T and
        ' checked saves E. The pair handlers keep the boxes opposite, so this also matches the
        ' first box.
        If chk2.Checked = False Then
            Call UpdateAppSettings("Ticket_language", "T") : ShareValue.Ticket_language = "T"
        Else
            Call UpdateAppSettings("Ticket_language", "E") : ShareValue.Ticket_language = "E"
        End If
        If chk4.Checked = False Then
            Call UpdateAppSettings("Bill_language", "T") : ShareValue.Bill_language = "T"
        Else
            Call UpdateAppSettings("Bill_language", "E") : ShareValue.Bill_language = "E"
        End If
        If chk6.Checked = False Then
            Call UpdateAppSettings("Easy_Receipt_language", "T") : ShareValue.Easy_Receipt_language = "T"
        Else
            Call UpdateAppSettings("Easy_Receipt_language", "E") : ShareValue.Easy_Receipt_language = "E"
        End If
        If chk8.Checked = False Then
            Call UpdateAppSettings("Receipt_language", "T") : ShareValue.Receipt_language = "T"
        Else
            Call UpdateAppSettings("Receipt_language", "E") : ShareValue.Receipt_language = "E"
        End If
        If chk10.Checked = False Then
            Call UpdateAppSettings("Full_Receipt_language", "T") : ShareValue.Full_Receipt_language = "T"
        Else
            Call UpdateAppSettings("Full_Receipt_language", "E") : ShareValue.Full_Receipt_language = "E"
        End If


        ' The control values go straight to UpdateAppSettings and then to ShareValue, so the
        ' stored count is whatever the control held, e.g. 2 if the bill spinner shows 2.
        Call UpdateAppSettings("Ticket_copy", NumericUpDown1.Value)
        Call UpdateAppSettings("Bill_copy", NumericUpDown2.Value)
        Call UpdateAppSettings("Easy_Receipt_copy", NumericUpDown3.Value)
        Call UpdateAppSettings("Receipt_copy", NumericUpDown4.Value)
        Call UpdateAppSettings("Full_Receipt_copy", NumericUpDown5.Value)
        ShareValue.Ticket_copy = NumericUpDown1.Value
        ShareValue.Bill_copy = NumericUpDown2.Value
        ShareValue.Easy_Receipt_copy = NumericUpDown3.Value
        ShareValue.Receipt_copy = NumericUpDown4.Value
        ShareValue.Full_Receipt_copy = NumericUpDown5.Value

        If C_printbill.Checked = True Then
            Call UpdateAppSettings("Bill_Print", "Y") : ShareValue.Bill_Print = "Y"
        Else
            Call UpdateAppSettings("Bill_Print", "N") : ShareValue.Bill_Print = "N"
        End If
        ' The C_Rec1 and C_Rec3 handlers each clear the other box when checked, so at most one of
        ' Receipt_Print and Easy_Receipt_Print becomes Y here.
        If C_Rec1.Checked = True Then
            Call UpdateAppSettings("Receipt_Print", "Y") : ShareValue.Receipt_Print = "Y"
        Else
            Call UpdateAppSettings("Receipt_Print", "N") : ShareValue.Receipt_Print = "N"
        End If
        If C_rec2.Checked = True Then
            Call UpdateAppSettings("Full_Receipt_Print", "Y") : ShareValue.Full_Receipt_Print = "Y"
        Else
            Call UpdateAppSettings("Full_Receipt_Print", "N") : ShareValue.Full_Receipt_Print = "N"
        End If
        If C_Rec3.Checked = True Then
            Call UpdateAppSettings("Easy_Receipt_Print", "Y") : ShareValue.Easy_Receipt_Print = "Y"
        Else
            Call UpdateAppSettings("Easy_Receipt_Print", "N") : ShareValue.Easy_Receipt_Print = "N"
        End If

        ' If none of the three VAT boxes is checked, no branch runs and the previous Vat_Type
        ' stays both in storage and in ShareValue.
        If C_VatI.Checked = True Then
            Call UpdateAppSettings("Vat_Type", "I") : ShareValue.Vat_Type = "I"
        ElseIf C_VatN.Checked = True Then
            Call UpdateAppSettings("Vat_Type", "N") : ShareValue.Vat_Type = "N"
        ElseIf C_VatE.Checked = True Then
            Call UpdateAppSettings("Vat_Type", "E") : ShareValue.Vat_Type = "E"
        End If

        If C_SV.Checked = True Then
            Call UpdateAppSettings("SV_Charge", "Y") : ShareValue.SV_Charge = "Y"
        Else
            Call UpdateAppSettings("SV_Charge", "N") : ShareValue.SV_Charge = "N"
        End If
        ' Both percentages are saved even when their controls are disabled, so a turned-off VAT or
        ' service charge keeps its last rate.
        Call UpdateAppSettings("Vat_Percent", t_Vatp.Value)
        Call UpdateAppSettings("SV_Percent", t_Servicep.Value)
        ShareValue.Vat_Percent = t_Vatp.Value
        ShareValue.SV_Percent = t_Servicep.Value
        ' The form closes before shadow_frm is closed and Printer_menu is shown.
        Me.Close()
        My.Forms.shadow_frm.Close()
        My.Forms.Printer_menu.Show()
    End Sub
    ''' <summary>
    ''' Nothing is written here, but settings already saved during Form load stay saved. Unlike the
    ''' save button, this leaves shadow_frm open.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        My.Forms.Printer_menu.Show()
        Me.Close()
    End Sub
    ''' <summary>
    ''' chk1 and chk2 form an either-or pair. Checking chk1 clears chk2, whose handler then sets
    ''' chk1 to True. chk1 already holds that value, so no further event fires and the exchange
    ''' stops after one round. Clearing chk1 by hand checks chk2, so after either handler runs
    ''' exactly one box of the pair is checked.
    ''' </summary>
    Private Sub chk1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk1.CheckedChanged
        If chk1.Checked Then
            chk2.Checked = False
        Else
            chk2.Checked = True
        End If
    End Sub
    Private Sub chk2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk2.CheckedChanged
        If chk2.Checked Then
            chk1.Checked = False
        Else
            chk1.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Same either-or rule for the bill language pair chk3 and chk4.
    ''' </summary>
    Private Sub chk3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk3.CheckedChanged
        If chk3.Checked Then
            chk4.Checked = False
        Else
            chk4.Checked = True
        End If
    End Sub
    Private Sub chk4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk4.CheckedChanged
        If chk4.Checked Then
            chk3.Checked = False
        Else
            chk3.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Same either-or rule for the easy-receipt language pair chk5 and chk6.
    ''' </summary>
    Private Sub chk5_CheckedChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk5.CheckedChanged
        If chk5.Checked Then
            chk6.Checked = False
        Else
            chk6.Checked = True
        End If
    End Sub
    Private Sub chk6_CheckedChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk6.CheckedChanged
        If chk6.Checked Then
            chk5.Checked = False
        Else
            chk5.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Same either-or rule for the receipt language pair chk7 and chk8.
    ''' </summary>
    Private Sub chk7_CheckedChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk7.CheckedChanged
        If chk7.Checked Then
            chk8.Checked = False
        Else
            chk8.Checked = True
        End If
    End Sub
    Private Sub chk8_CheckedChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk8.CheckedChanged
        If chk8.Checked Then
            chk7.Checked = False
        Else
            chk7.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Same either-or rule for the full-receipt language pair chk9 and chk10.
    ''' </summary>
    Private Sub chk9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk9.CheckedChanged
        If chk9.Checked Then
            chk10.Checked = False
        Else
            chk10.Checked = True
        End If
    End Sub
    Private Sub chk10_CheckedChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk10.CheckedChanged
        If chk10.Checked Then
            chk9.Checked = False
        Else
            chk9.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Enables the bill language pair and the three bill logo options only while bill printing is
    ''' on; their checked values are kept and still saved.
    ''' </summary>
    Private Sub C_printbill_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_printbill.CheckedChanged
        If C_printbill.Checked = True Then
            chk3.Enabled = True : chk4.Enabled = True : logo1.Enabled = True : logo2.Enabled = True : RadioButton5.Enabled = True
        Else
            chk3.Enabled = False : chk4.Enabled = False : logo1.Enabled = False : logo2.Enabled = False : RadioButton5.Enabled = False
        End If
    End Sub
    Private Sub C_rec2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_rec2.CheckedChanged
        If C_rec2.Checked = True Then
            chk9.Enabled = True : chk10.Enabled = True
        Else
            chk9.Enabled = False : chk10.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Checking the receipt box clears the easy-receipt box, whose handler then disables chk5, chk6
    ''' and the receipt-logo options.
    ''' </summary>
    Private Sub C_Rec1_CheckedChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_Rec1.CheckedChanged
        If C_Rec1.Checked = True Then
            chk7.Enabled = True : chk8.Enabled = True : C_Rec3.Checked = False
        Else
            chk7.Enabled = False : chk8.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Either C_VatI or C_VatE being checked enables the rate and basis controls. C_VatN has no
    ''' handler here, so these controls are disabled only when C_VatI or C_VatE fires with Checked
    ''' False.
    ''' </summary>
    Private Sub C_VatI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_VatI.CheckedChanged
        If C_VatI.Checked = True Then
            t_Vatp.Enabled = True : C_Vat_cal.Enabled = True
        Else
            t_Vatp.Enabled = False : C_Vat_cal.Enabled = False
        End If
    End Sub
    Private Sub C_VatE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_VatE.CheckedChanged
        If C_VatE.Checked = True Then
            t_Vatp.Enabled = True : C_Vat_cal.Enabled = True
        Else
            t_Vatp.Enabled = False : C_Vat_cal.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Turning the service charge off only disables its controls; the rate value stays and is still
    ''' saved.
    ''' </summary>
    Private Sub C_SV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_SV.CheckedChanged
        If C_SV.Checked = True Then
            t_Servicep.Enabled = True : C_SV_cal.Enabled = True
        Else
            t_Servicep.Enabled = False : C_SV_cal.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Turning easy receipt on enables its language pair and the receipt-logo choice, and clears
    ''' C_Rec1, so the receipt-logo choice applies only alongside the easy receipt.
    ''' </summary>
    Private Sub C_Rec3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C_Rec3.CheckedChanged
        If C_Rec3.Checked = True Then
            chk5.Enabled = True : chk6.Enabled = True : RadioButton4.Enabled = True : RadioButton3.Enabled = True : C_Rec1.Checked = False
        Else
            chk5.Enabled = False : chk6.Enabled = False : RadioButton4.Enabled = False : RadioButton3.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Starts the external logo tool the first time a bill logo is chosen. This happens only when
    ''' neither the bill nor the receipt logo was on in the saved settings, logo1 is being checked,
    ''' and the receipt logo is not already chosen on screen. A user without the upload logo role is
    ''' asked to get an authorised employee to sign in through LogInauthen.
    ''' </summary>
    Private Sub logo1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles logo1.CheckedChanged
        If ShareValue.PrintLogo = "N" And ShareValue.PrintLogo_recep = "N" And logo1.Checked = True And RadioButton4.Checked = False Then

            Try
                ' CheckRole is called with False as its second argument; a True result launches
                ' the tool from the application's startup folder straight away.
                Dim ch_role = ShareValue.CheckRole("upload logo", False)
                If ch_role = True Then
                    Dim pc As New Process
                    pc.StartInfo.FileName = Application.StartupPath & "\NV Image Tool V3.1.6.exe"
                    pc.Start()
                Else
                    ' OK goes on to the sign-in dialog; Cancel leaves logo1 checked and launches
                    ' nothing.
                    ch_role = MsgBox("พนักงานไม่มีสิทธิ์์ upload logo กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok
                    If ch_role = True Then
                        My.Forms.LogInauthen.type = "upload logo" : My.Forms.LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ upload logo" : My.Forms.LogInauthen.ShowDialog()
                        ' Success is judged by the dialog's password box being non-empty after
                        ' ShowDialog returns; an empty box reverts the choice to logo2.
                        ch_role = My.Forms.LogInauthen.PasswordTextBox.Text <> ""
                        If ch_role = True Then
                            Dim pc As New Process
                            pc.StartInfo.FileName = Application.StartupPath & "\NV Image Tool V3.1.6.exe"
                            pc.Start()
                        Else
                            logo2.Checked = True
                        End If
                    End If
                End If
            Catch ex As Exception
                ' Any exception in this block, such as the tool's executable failing to start,
                ' reverts to logo2 and shows the module message. If checking logo2 clears logo1,
                ' this handler runs again with logo1 unchecked and its guard stops it.
                logo2.Checked = True
                MessageBox.Show("เครื่องของคุณไม่ได้ผูก Module สำหรับ upload logo กรุณาแจ้งเจ้าหน้าที่ระบบ")
            End Try
        End If


    End Sub


    ''' <summary>
    ''' Works like logo1_CheckedChanged but for the receipt logo. The tool starts only when both
    ''' saved logo settings are N, RadioButton4 is being checked and logo1 is not checked on screen,
    ''' so choosing both logos before saving launches it once. Failure or an empty sign-in reverts
    ''' the choice to RadioButton3.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If ShareValue.PrintLogo = "N" And ShareValue.PrintLogo_recep = "N" And RadioButton4.Checked = True And logo1.Checked = False Then

            Try
                Dim ch_role = ShareValue.CheckRole("upload logo", False)
                If ch_role = True Then
                    Dim pc As New Process
                    pc.StartInfo.FileName = Application.StartupPath & "\NV Image Tool V3.1.6.exe"
                    pc.Start()
                Else
                    ch_role = MsgBox("พนักงานไม่มีสิทธิ์์ upload logo กรุณาให้ผู้ที่มีสิทธิ์์ใส่รหัสผ่าน", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok
                    If ch_role = True Then
                        My.Forms.LogInauthen.type = "upload logo" : My.Forms.LogInauthen.Text = "ระบุรหัสพนักงานที่มีสิทธิ์์ upload logo" : My.Forms.LogInauthen.ShowDialog()
                        ch_role = My.Forms.LogInauthen.PasswordTextBox.Text <> ""
                        If ch_role = True Then
                            Dim pc As New Process
                            pc.StartInfo.FileName = Application.StartupPath & "\NV Image Tool V3.1.6.exe"
                            pc.Start()
                        Else
                            RadioButton3.Checked = True
                        End If
                    End If
                End If
            Catch ex As Exception
                RadioButton3.Checked = True
                MessageBox.Show("เครื่องของคุณไม่ได้ผูก Module สำหรับ upload logo กรุณาแจ้งเจ้าหน้าที่ระบบ")
            End Try
        End If

    End Sub

End Class
