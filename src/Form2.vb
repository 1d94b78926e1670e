' Loads the current GoldMine contact's company, contact name, postal address and street address
' into text boxes through clGMMethods.GetMacro, lets the user edit or uppercase them, and prints
' either address on a DYMO label. The constructor creates both DYMO objects and fills the printer
' list before the form is shown, and every print and printer-selection handler relies on those
' objects. Printing runs in one order: open the label template with DymoAddIn, fill its named
' fields with DymoLabels.SetField from the text boxes, then print the requested quantity. The
' status-strip label ttslGM shows whether GoldMine is running and is updated on load, refresh and
' clear.
Imports GoldMine
Public Class Form2

    ''' <summary>
    ''' Assigned once in New and shared by the print handlers and the printer selection; Open on
    ''' this object must succeed before the fields are set through DymoLabels.
    ''' </summary>
    Public DymoAddIn As Dymo.DymoAddIn
    Public DymoLabels As Dymo.DymoLabels

    ''' <summary>
    ''' End stops the process at once, without raising the form's closing events.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    ''' <summary>
    ''' Blanks only the contact and address boxes; the quantity boxes and the close-after-print
    ''' check box keep their values.
    ''' </summary>
    Private Sub btnClearFields_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFields.Click
        If clGMMethods.IsGMRunning Then
            ttslGM.Text = "Goldmine: ON"
        Else
            ttslGM.Text = "Goldmine: OFF"
        End If
        txtCompany.Text = ""
        txtAttention.Text = ""
        'postal address
        txtMAAdd1.Text = ""
        txtMAAdd2.Text = ""
        txtMAAdd3.Text = ""
        txtMASuburb.Text = ""
        txtMAState.Text = ""
        txtMAPostCode.Text = ""
        txtMACountry.Text = ""


        'street address
        txtSAadd1.Text = ""
        txtSAadd2.Text = ""
        txtSAadd3.Text = ""
        txtSAsuburb.Text = ""
        txtSAstate.Text = ""
        txtSApostcode.Text = ""
        txtSACountry.Text = ""

    End Sub

    ''' <summary>
    ''' Unlike Form2_Load, this reads every macro even when IsGMRunning is False, so what the boxes
    ''' receive then depends on GetMacro.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If clGMMethods.IsGMRunning Then
            ttslGM.Text = "Goldmine: ON"
        Else
            ttslGM.Text = "Goldmine: OFF"
        End If
        txtCompany.Text = clGMMethods.GetMacro("&COMPANY")
        txtAttention.Text = clGMMethods.GetMacro("&CONTACT")

        'postal address
        txtMAAdd1.Text = clGMMethods.GetMacro("&ADDRESS1")
        txtMAAdd2.Text = clGMMethods.GetMacro("&ADDRESS2")
        txtMAAdd3.Text = clGMMethods.GetMacro("&ADDRESS3")
        txtMASuburb.Text = clGMMethods.GetMacro("&CITY")
        txtMAState.Text = clGMMethods.GetMacro("&STATE")
        txtMAPostCode.Text = clGMMethods.GetMacro("&ZIP")
        txtMACountry.Text = clGMMethods.GetMacro("&COUNTRY")


        'street address
        txtSAadd1.Text = clGMMethods.GetMacro("&CONTACT2->usadd1")
        txtSAadd2.Text = clGMMethods.GetMacro("&CONTACT2->usadd2")
        txtSAadd3.Text = clGMMethods.GetMacro("&CONTACT2->usadd3")
        txtSAsuburb.Text = clGMMethods.GetMacro("&CONTACT2->uscity")
        txtSAstate.Text = clGMMethods.GetMacro("&CONTACT2->usstate")
        txtSApostcode.Text = clGMMethods.GetMacro("&CONTACT2->uszip")
        ' No separate street country is read, so this box gets the same &COUNTRY value as the
        ' postal country.
        txtSACountry.Text = clGMMethods.GetMacro("&COUNTRY")


    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The deployment version exists only for a ClickOnce-deployed run, which a debugger
        ' session normally is not, so the title shows Debug Mode there instead.
        If Not System.Diagnostics.Debugger.IsAttached Then
            Me.Text = "Goldmine Labeller v" & My.Application.Deployment.CurrentVersion.ToString
        Else
            Me.Text = "Goldmine Labeller (Debug Mode)"
        End If
        ' Macros are read only when GoldMine is running; otherwise the boxes keep their designer
        ' values.
        If clGMMethods.IsGMRunning Then
            ttslGM.Text = "Goldmine: ON"
            txtCompany.Text = clGMMethods.GetMacro("&COMPANY")
            txtAttention.Text = clGMMethods.GetMacro("&CONTACT")

            'postal address
            txtMAAdd1.Text = clGMMethods.GetMacro("&ADDRESS1")
            txtMAAdd2.Text = clGMMethods.GetMacro("&ADDRESS2")
            txtMAAdd3.Text = clGMMethods.GetMacro("&ADDRESS3")
            txtMASuburb.Text = clGMMethods.GetMacro("&CITY")
            txtMAState.Text = clGMMethods.GetMacro("&STATE")
            txtMAPostCode.Text = clGMMethods.GetMacro("&ZIP")
            txtMACountry.Text = clGMMethods.GetMacro("&COUNTRY")


            'street address
            txtSAadd1.Text = clGMMethods.GetMacro("&CONTACT2->usadd1")
            txtSAadd2.Text = clGMMethods.GetMacro("&CONTACT2->usadd2")
            txtSAadd3.Text = clGMMethods.GetMacro("&CONTACT2->usadd3")
            txtSAsuburb.Text = clGMMethods.GetMacro("&CONTACT2->uscity")
            txtSAstate.Text = clGMMethods.GetMacro("&CONTACT2->usstate")
            txtSApostcode.Text = clGMMethods.GetMacro("&CONTACT2->uszip")
            txtSACountry.Text = clGMMethods.GetMacro("&COUNTRY")

        Else
            ttslGM.Text = "Goldmine: OFF"


        End If
    End Sub

    Private Sub AboutThisProgramToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutThisProgramToolStripMenuItem.Click
        about.Show()
    End Sub

    ''' <summary>
    ''' Prints the street address. Only the template open, COMPANY, ATTN and the final print are
    ''' checked; any failure there shows a message and stops before printing.
    ''' </summary>
    Private Sub btnSAPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSAPrint.Click
        Dim RetVal As Boolean
        ' Val reads only a leading number, so empty or text input gives 0 and is reset to 1; for
        ' example "3 labels" gives 3, "abc" becomes "1" and "-2" becomes "1".
        If Val(txtSAQty.Text) < 1 Then
            txtSAQty.Text = "1"
        End If

        'load a new label
        ' The template path is fixed. If Open returns False, nothing is printed.
        RetVal = DymoAddIn.Open("c:\program files\Dymo Label\ZENMEZO-ADDRESS1.LWL")

        If RetVal = False Then
            MsgBox("Failed to open c:\program files\Dymo Label\ZENMEZO-ADDRESS1")
            Exit Sub
        End If

        'Update the fields
        RetVal = DymoLabels.SetField("COMPANY", txtCompany.Text)
        If RetVal = False Then
            MsgBox("Failed to update the field contents (COMPANY) in DYMO Label Software")
            Exit Sub
        End If

        ' The prefix is always added, so an empty attention box still prints "ATTN: " on the
        ' label.
        RetVal = DymoLabels.SetField("ATTN", "ATTN: " & txtAttention.Text)
        If RetVal = False Then
            MsgBox("Failed to update the (ATTN) field contents in DYMO Label Software")
            Exit Sub
        End If

        ' These results are overwritten without being checked, so a failed ADD or COUNTRY field
        ' does not stop the print below.
        RetVal = DymoLabels.SetField("ADD1", txtSAadd1.Text)
        RetVal = DymoLabels.SetField("ADD2", txtSAadd2.Text)
        RetVal = DymoLabels.SetField("ADD3", txtSAadd3.Text)
        ' Suburb, state and postcode share one line, joined by two spaces each, e.g. "Springfield
        ' ST  1234"; empty parts still leave their separators.
        RetVal = DymoLabels.SetField("ADD4", txtSAsuburb.Text & "  " & txtSAstate.Text & "  " & txtSApostcode.Text)
        RetVal = DymoLabels.SetField("COUNTRY", txtSACountry.Text)

        'print the labels
        RetVal = DymoAddIn.Print(CInt(Val(txtSAQty.Text)), True)

        If RetVal = False Then
            MsgBox("DYMO Software reports a fault in printing")
            Exit Sub
        End If
        ' After a successful print, End closes the whole program when the box is ticked.
        If chkCloseAfterPrint.Checked = True Then
            End
        End If


    End Sub

    ''' <summary>
    ''' Same steps as btnSAPrint_Click, but it uses the postal address boxes and txtMAQty; both
    ''' handlers open the same template file.
    ''' </summary>
    Private Sub btnMAPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMAPrint.Click
        Dim RetVal As Boolean
        If Val(txtMAQty.Text) < 1 Then
            txtMAQty.Text = "1"
        End If


        'load a new label
        RetVal = DymoAddIn.Open("c:\program files\Dymo Label\ZENMEZO-ADDRESS1.LWL")

        If RetVal = False Then
            MsgBox("Failed to open c:\program files\Dymo Label\ZENMEZO-ADDRESS1")
            Exit Sub
        End If

        'Update the fields
        RetVal = DymoLabels.SetField("COMPANY", txtCompany.Text)
        If RetVal = False Then
            MsgBox("Failed to update the field contents (COMPANY) in DYMO Label Software")
            Exit Sub
        End If

        RetVal = DymoLabels.SetField("ATTN", "ATTN: " & txtAttention.Text)
        If RetVal = False Then
            MsgBox("Failed to update the (ATTN) field contents in DYMO Label Software")
            Exit Sub
        End If

        RetVal = DymoLabels.SetField("ADD1", txtMAAdd1.Text)
        RetVal = DymoLabels.SetField("ADD2", txtMAAdd2.Text)
        RetVal = DymoLabels.SetField("ADD3", txtMAAdd3.Text)
        RetVal = DymoLabels.SetField("ADD4", txtMASuburb.Text & "  " & txtMAState.Text & "  " & txtMAPostCode.Text)
        RetVal = DymoLabels.SetField("COUNTRY", txtMACountry.Text)

        'print the labels
        RetVal = DymoAddIn.Print(CInt(Val(txtMAQty.Text)), True)
        If RetVal = False Then
            MsgBox("DYMO Software reports a fault in printing")
            Exit Sub
        End If
        If chkCloseAfterPrint.Checked = True Then
            End
        End If

    End Sub

    ''' <summary>
    ''' Does the same as btnRefresh_Click, reading every macro whether or not GoldMine is running.
    ''' </summary>
    Private Sub RefreshGoldmineDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshGoldmineDataToolStripMenuItem.Click
        If clGMMethods.IsGMRunning Then
            ttslGM.Text = "Goldmine: ON"
        Else
            ttslGM.Text = "Goldmine: OFF"
        End If
        txtCompany.Text = clGMMethods.GetMacro("&COMPANY")
        txtAttention.Text = clGMMethods.GetMacro("&CONTACT")

        'postal address
        txtMAAdd1.Text = clGMMethods.GetMacro("&ADDRESS1")
        txtMAAdd2.Text = clGMMethods.GetMacro("&ADDRESS2")
        txtMAAdd3.Text = clGMMethods.GetMacro("&ADDRESS3")
        txtMASuburb.Text = clGMMethods.GetMacro("&CITY")
        txtMAState.Text = clGMMethods.GetMacro("&STATE")
        txtMAPostCode.Text = clGMMethods.GetMacro("&ZIP")
        txtMACountry.Text = clGMMethods.GetMacro("&COUNTRY")


        'street address
        txtSAadd1.Text = clGMMethods.GetMacro("&CONTACT2->usadd1")
        txtSAadd2.Text = clGMMethods.GetMacro("&CONTACT2->usadd2")
        txtSAadd3.Text = clGMMethods.GetMacro("&CONTACT2->usadd3")
        txtSAsuburb.Text = clGMMethods.GetMacro("&CONTACT2->uscity")
        txtSAstate.Text = clGMMethods.GetMacro("&CONTACT2->usstate")
        txtSApostcode.Text = clGMMethods.GetMacro("&CONTACT2->uszip")
        txtSACountry.Text = clGMMethods.GetMacro("&COUNTRY")

    End Sub

    ''' <summary>
    ''' Does the same as btnClearFields_Click.
    ''' </summary>
    Private Sub ClearAllFieldsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAllFieldsToolStripMenuItem.Click
        If clGMMethods.IsGMRunning Then
            ttslGM.Text = "Goldmine: ON"
        Else
            ttslGM.Text = "Goldmine: OFF"
        End If
        txtCompany.Text = ""
        txtAttention.Text = ""
        'postal address
        txtMAAdd1.Text = ""
        txtMAAdd2.Text = ""
        txtMAAdd3.Text = ""
        txtMASuburb.Text = ""
        txtMAState.Text = ""
        txtMAPostCode.Text = ""
        txtMACountry.Text = ""


        'street address
        txtSAadd1.Text = ""
        txtSAadd2.Text = ""
        txtSAadd3.Text = ""
        txtSAsuburb.Text = ""
        txtSAstate.Text = ""
        txtSApostcode.Text = ""
        txtSACountry.Text = ""
    End Sub

    ''' <summary>
    ''' InitializeComponent must run first because SetupLabelWriterSelection uses labelwritercmb,
    ''' and DymoAddIn must already exist because that method queries it for printers.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.DymoAddIn = New Dymo.DymoAddInClass
        Me.DymoLabels = New Dymo.DymoLabelsClass
        SetupLabelWriterSelection(True)
    End Sub

    ''' <summary>
    ''' Splits the pipe-separated printer list from GetDymoPrinters into combo items. For "A|B" the
    ''' loop adds "A", leaves "B" with no pipe, and the tail check adds it; for "A|" the empty tail
    ''' is skipped, but "A||B" adds an empty item. With InitCmb False, or when GetDymoPrinters
    ''' returns Nothing, the list is not filled.
    ''' </summary>
    Public Sub SetupLabelWriterSelection(ByVal InitCmb As Boolean)
        If InitCmb Then
            Me.labelwritercmb.Items.Clear()
            Dim StrPrinters As String = Me.DymoAddIn.GetDymoPrinters
            If StrPrinters IsNot Nothing Then
                Dim Ind As Integer = StrPrinters.IndexOf("|")
                Do While (Ind >= 0)
                    Me.labelwritercmb.Items.Add(StrPrinters.Substring(0, Ind))
                    StrPrinters = StrPrinters.Remove(0, Ind + 1)
                    Ind = StrPrinters.IndexOf("|")
                Loop
                If StrPrinters.Length > 0 Then
                    Me.labelwritercmb.Items.Add(StrPrinters)
                End If
                ' IndexOf returns -1 when the current printer name is not in the list, which
                ' leaves the combo with no selection.
                Me.labelwritercmb.SelectedIndex = Me.labelwritercmb.Items.IndexOf(Me.DymoAddIn.GetCurrentPrinterName())
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uppercases only the two address blocks; company and attention keep their case.
    ''' </summary>
    Private Sub btnUcase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUcase.Click
        txtMAAdd1.Text = UCase(txtMAAdd1.Text)
        txtMAAdd2.Text = UCase(txtMAAdd2.Text)
        txtMAAdd3.Text = UCase(txtMAAdd3.Text)
        txtMASuburb.Text = UCase(txtMASuburb.Text)
        txtMAState.Text = UCase(txtMAState.Text)
        txtMAPostCode.Text = UCase(txtMAPostCode.Text)
        txtMACountry.Text = UCase(txtMACountry.Text)

        txtSAadd1.Text = UCase(txtSAadd1.Text)
        txtSAadd2.Text = UCase(txtSAadd2.Text)
        txtSAadd3.Text = UCase(txtSAadd3.Text)
        txtSAsuburb.Text = UCase(txtSAsuburb.Text)
        txtSAstate.Text = UCase(txtSAstate.Text)
        txtSApostcode.Text = UCase(txtSApostcode.Text)
        txtSACountry.Text = UCase(txtSACountry.Text)
    End Sub

    Private Sub labelwritercmb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labelwritercmb.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' Uses the committed combo text as the printer name; the False argument leaves the list as it
    ''' is, so the new choice stays selected.
    ''' </summary>
    Private Sub labelwritercmb_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labelwritercmb.SelectionChangeCommitted
        DymoAddIn.SelectPrinter(Me.labelwritercmb.Text)
        SetupLabelWriterSelection(False)
    End Sub

    Private Sub StatusStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles StatusStrip1.ItemClicked

    End Sub
End Class
