<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each job of the main window, through Form2 as the program's start makes it, with the GoldMine
''' and DYMO stand-ins from stubs/. Labels are printed to "&lt;printer&gt;.txt" in a folder of the test's own.
''' </summary>
Public Class Form2Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance of this class for each test, so every test gets its own
    ''' GUID-named folder and never sees another test's printed files.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "goldminelabeller-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly ContactFile As String = Path.Combine(Folder, "contact.txt")
    ''' <summary>
    ''' The label file sits in the program's base directory because DymoAddInClass.Open keeps only
    ''' the part of the name after the last backslash and looks there.
    ''' </summary>
    Private ReadOnly LabelFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ZENMEZO-ADDRESS1.LWL")
    ''' <summary>
    ''' The label's original lines are kept so Dispose can restore them after tests that rewrite or
    ''' delete the file.
    ''' </summary>
    Private ReadOnly Label As String() = File.ReadAllLines(LabelFile)
    Private GoldMineWindow As Process
    Private Form As Form2

    Public Sub New()
        Directory.CreateDirectory(Folder)
        ' DymoAddInClass.Print appends to "<printer>.txt" relative to the working directory, and
        ' Printed reads the same relative path, so both land in this folder.
        Directory.SetCurrentDirectory(Folder)
        WriteContact("Acme")
        Environment.SetEnvironmentVariable("GOLDMINE_CONTACT", ContactFile)
        ' With no printer selected, GetCurrentPrinterName takes the first name in this list, so
        ' "First" gets prints by default.
        Environment.SetEnvironmentVariable("DYMO_PRINTERS", "First|Second")
        GoldMineWindow = Process.Start(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GMFrame"))
        Dim waited As Integer = 0
        ' This polls every 50 ms and gives up once waited passes 5000, which is after 101 sleeps
        ' (5050 ms); the constructor carries on either way.
        Do Until clGMMethods.IsGMRunning() OrElse waited > 5000
            Threading.Thread.Sleep(50)
            waited += 50
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Form IsNot Nothing Then Form.Close()
        ' HasExited is checked because the refresh test has already killed the process.
        If Not GoldMineWindow.HasExited Then GoldMineWindow.Kill()
        GoldMineWindow.WaitForExit()
        File.WriteAllLines(LabelFile, Label)
        ' The working directory is moved out of the folder before the folder is deleted, so the
        ' folder is not in use when it goes.
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' Only COMPANY varies between calls. The mixed-case keys still match because ExecuteCommand
    ''' compares names case-insensitively, and it rereads the file on every call, so a rewrite shows
    ''' on the next refresh.
    ''' </summary>
    Private Sub WriteContact(ByVal company As String)
        File.WriteAllLines(ContactFile, {"COMPANY=" & company, "CONTACT=Jane Citizen", "ADDRESS1=po box 1", "ADDRESS2=level 2",
            "ADDRESS3=acme house", "CITY=north sydney", "STATE=nsw", "ZIP=2060", "COUNTRY=australia", "CONTACT2->usadd1=12 miller st",
            "contact2->USADD2=unit 7", "CONTACT2->usadd3=rear", "CONTACT2->uscity=sydney", "CONTACT2->usstate=vic", "CONTACT2->uszip=2000"})
    End Sub

    ''' <summary>
    ''' The program's start: MyApplication.OnCreateMainForm makes the main form, which is then shown.
    ''' </summary>
    Private Class StartUp
        Inherits Global.GoldmineLabeller.My.MyApplication

        ''' <summary>
        ''' OnCreateMainForm is protected on the application base class; subclassing MyApplication
        ''' is what lets the test build the main form exactly as the program's start does.
        ''' </summary>
        Public Function CreateMainForm() As Form2
            OnCreateMainForm()
            Return CType(MainForm, Form2)
        End Function
    End Class

    Private Function StartForm2() As Form2
        Form = New StartUp().CreateMainForm()
        Form.Show()
        ' The box is unchecked after Show, so whatever value loading gave it is overridden before
        ' any test clicks.
        Form.chkCloseAfterPrint.Checked = False
        Return Form
    End Function

    ''' <summary>
    ''' The order is company, attention, seven mailing-address boxes, then seven street-address
    ''' boxes; tests compare text arrays in this order.
    ''' </summary>
    Private Function Boxes() As Control()
        Return {Form.txtCompany, Form.txtAttention,
            Form.txtMAAdd1, Form.txtMAAdd2, Form.txtMAAdd3, Form.txtMASuburb, Form.txtMAState, Form.txtMAPostCode, Form.txtMACountry,
            Form.txtSAadd1, Form.txtSAadd2, Form.txtSAadd3, Form.txtSAsuburb, Form.txtSAstate, Form.txtSApostcode, Form.txtSACountry}
    End Function

    ''' <summary>
    ''' Returns Nothing when the printer never got a print; otherwise line endings are made LF,
    ''' because StreamWriter.WriteLine uses the platform's newline.
    ''' </summary>
    Private Function Printed(ByVal printer As String) As String
        Return If(File.Exists(printer & ".txt"), File.ReadAllText(printer & ".txt").Replace(vbCrLf, vbLf), Nothing)
    End Function

    ''' <summary>
    ''' Clicks the button and closes each message box it shows; gives how many were shown.
    ''' </summary>
    Private Function MessageBoxesOnClick(ByVal button As Button) As Integer
        Dim shown As Integer = 0
        ' This is a Windows Forms timer, so Tick runs on the UI thread while the click's modal box
        ' pumps messages, and each tick closes every modal form other than the main one.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       ' OpenForms is copied first because closing a form changes
                                       ' the collection during the loop.
                                       For Each open As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                           If open.Modal AndAlso open IsNot Form Then
                                               shown += 1
                                               open.Close()
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            button.PerformClick()
        End Using
        Return shown
    End Function

    <Fact>
    Public Sub Start_ShowsVersionPrintersStatusAndContact()
        StartForm2()
        Assert.Equal("Goldmine Labeller v" & GetType(Form2).Assembly.GetName().Version.ToString(), Form.Text)
        ' The combo lists the DYMO_PRINTERS names in order, and index 0 matches the default
        ' printer "First".
        Assert.Equal({"First", "Second"}, Form.labelwritercmb.Items.Cast(Of String).ToArray())
        Assert.Equal(0, Form.labelwritercmb.SelectedIndex)
        Assert.Equal("Goldmine: ON", Form.ttslGM.Text)
        Assert.Equal({"Acme", "Jane Citizen", "po box 1", "level 2", "acme house", "north sydney", "nsw", "2060", "australia",
            "12 miller st", "unit 7", "rear", "sydney", "vic", "2000", "australia"}, Boxes().Select(Function(box) box.Text).ToArray())
    End Sub

    <Fact>
    Public Sub Refresh_ReadsContactAgainFromButtonAndMenu_AndSaysWhenGoldMineIsOff()
        StartForm2()
        WriteContact("Beta")
        Form.btnRefresh.PerformClick()
        Assert.Equal({"Beta", "vic", "2000"}, {Form.txtCompany.Text, Form.txtSAstate.Text, Form.txtSApostcode.Text})
        WriteContact("Gamma")
        Form.RefreshGoldmineDataToolStripMenuItem.PerformClick()
        Assert.Equal({"Gamma", "vic", "2000"}, {Form.txtCompany.Text, Form.txtSAstate.Text, Form.txtSApostcode.Text})

        ' With the GMFrame process ended, the next refresh must put the not-running message into
        ' every box.
        GoldMineWindow.Kill()
        GoldMineWindow.WaitForExit()
        Form.btnRefresh.PerformClick()
        Assert.Equal("Goldmine: OFF", Form.ttslGM.Text)
        Assert.All(Boxes(), Sub(box) Assert.Equal("GoldMine is not running, so can't perform GetMacro", box.Text))
    End Sub

    <Fact>
    Public Sub Clear_EmptiesEveryBoxFromButtonAndMenu()
        StartForm2()
        Form.btnClearFields.PerformClick()
        Assert.All(Boxes(), Sub(box) Assert.Equal("", box.Text))
        Assert.Equal("Goldmine: ON", Form.ttslGM.Text)
        ' Refreshing refills the boxes, so the menu's clear is checked against filled boxes rather
        ' than ones that are already empty.
        Form.btnRefresh.PerformClick()
        Form.ClearAllFieldsToolStripMenuItem.PerformClick()
        Assert.All(Boxes(), Sub(box) Assert.Equal("", box.Text))
    End Sub

    <Fact>
    Public Sub UpperCase_ChangesBothAddressesOnly()
        StartForm2()
        Form.btnUcase.PerformClick()
        ' Company and attention keep their case, while all fourteen address boxes become upper
        ' case.
        Assert.Equal({"Acme", "Jane Citizen", "PO BOX 1", "LEVEL 2", "ACME HOUSE", "NORTH SYDNEY", "NSW", "2060", "AUSTRALIA",
            "12 MILLER ST", "UNIT 7", "REAR", "SYDNEY", "VIC", "2000", "AUSTRALIA"}, Boxes().Select(Function(box) box.Text).ToArray())
    End Sub

    <Fact>
    Public Sub PrintMailingAddress_PrintsQtyCopiesOnCurrentPrinter()
        StartForm2()
        Form.txtMAQty.Text = "2"
        Form.btnMAPrint.PerformClick()
        ' Each copy ends with an empty line, written by Print after every copy, so a quantity of 2
        ' gives this block twice. City, state and postcode share one line, separated by two
        ' spaces.
        Dim copy As String = "Acme" & vbLf & "ATTN: Jane Citizen" & vbLf & "po box 1" & vbLf & "level 2" & vbLf & "acme house" & vbLf &
            "north sydney  nsw  2060" & vbLf & "australia" & vbLf & vbLf
        Assert.Equal(copy & copy, Printed("First"))
    End Sub

    <Fact>
    Public Sub PrintStreetAddress_PrintsStreetTab()
        StartForm2()
        Form.TabControl1.SelectedIndex = 1
        Form.btnSAPrint.PerformClick()
        Assert.Equal("Acme" & vbLf & "ATTN: Jane Citizen" & vbLf & "12 miller st" & vbLf & "unit 7" & vbLf & "rear" & vbLf &
            "sydney  vic  2000" & vbLf & "australia" & vbLf & vbLf, Printed("First"))
    End Sub

    <Fact>
    Public Sub ChoosePrinter_SendsLaterPrintsToIt()
        StartForm2()
        Form.labelwritercmb.SelectedIndex = 1
        ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, which fires only
        ' on user choice, so the protected raiser is invoked through reflection.
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Form.labelwritercmb, {EventArgs.Empty})
        Form.btnMAPrint.PerformClick()
        Assert.Null(Printed("First"))
        Assert.StartsWith("Acme" & vbLf, Printed("Second"))
    End Sub

    <Fact>
    Public Sub About_ShowsAboutBox()
        StartForm2()
        Form.AboutThisProgramToolStripMenuItem.PerformClick()
        Dim box As about = Application.OpenForms.OfType(Of about).Single()
        Assert.True(box.Visible)
        box.Close()
    End Sub

    <Fact>
    Public Sub GoldMineApiFailure_IsLoggedAndLeavesBoxesEmpty()
        Dim log As String = Path.Combine(Folder, "eventlog")
        ' The "local:" form makes Mono's EventLog write its entries as files under this folder,
        ' which the last assertion searches for "COMException".
        Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", "local:" & log)
        StartForm2()
        ' Without the contact file, the UIClass constructor throws COMException on the next
        ' refresh.
        File.Delete(ContactFile)
        Form.btnRefresh.PerformClick()
        Assert.Equal("Goldmine: ON", Form.ttslGM.Text)
        Assert.All(Boxes(), Sub(box) Assert.Equal("", box.Text))
        Assert.Contains(Directory.GetFiles(log, "*", SearchOption.AllDirectories), Function(entry) File.ReadAllText(entry).Contains("COMException"))
    End Sub

    <Fact>
    Public Sub GetMacro_GivesEmptyOnAnotherCode_AndKeepsCallersUIClass()
        Dim gm As New GoldMine.UIClass
        ' No line in the contact file has this name, so the reply keeps code "0".
        Assert.Equal("", clGMMethods.GetMacro("&NOSUCHFIELD", gm))
        Assert.NotNull(gm)
        Assert.Equal("Acme", clGMMethods.GetMacro("&COMPANY", gm))
    End Sub

    <Fact>
    Public Sub PrinterList_DropsTrailingBar_AndSelectsNothingForUnlistedCurrentPrinter()
        StartForm2()
        ' "Second" is accepted because the list is still "First|Second" at this point; it then
        ' stays current after the list changes.
        Form.DymoAddIn.SelectPrinter("Second")
        ' The trailing bar leaves an empty last entry after Split, which the expected items leave
        ' out. "Second" is absent from the new list, so nothing is selected.
        Environment.SetEnvironmentVariable("DYMO_PRINTERS", "Third|Fourth|")
        Form.SetupLabelWriterSelection(True)
        Assert.Equal({"Third", "Fourth"}, Form.labelwritercmb.Items.Cast(Of String).ToArray())
        Assert.Equal(-1, Form.labelwritercmb.SelectedIndex)
    End Sub

    <Fact>
    Public Sub Quantity_NotANumberPrintsOneCopy()
        StartForm2()
        Form.txtMAQty.Text = "abc"
        Form.btnMAPrint.PerformClick()
        Assert.Equal("1", Form.txtMAQty.Text)
        ' Splitting on "ATTN:" gives one more piece than there are occurrences, so 1 means exactly
        ' one copy was printed.
        Assert.Equal(1, Printed("First").Split({"ATTN:"}, StringSplitOptions.None).Length - 1)
    End Sub

    <Fact>
    Public Sub Print_StopsWithAMessage_OnMissingLabelFieldOrPrinter()
        StartForm2()
        For Each missing As String In {"COMPANY", "ATTN"}
            ' SetField returns False for a field that is not in the opened label, so each removed
            ' field must raise one message.
            File.WriteAllLines(LabelFile, Label.Where(Function(field) field <> missing))
            Assert.Equal(1, MessageBoxesOnClick(Form.btnMAPrint))
        Next
        File.Delete(LabelFile)
        ' A missing label file makes Open return False, and an empty DYMO_PRINTERS leaves no
        ' printer name to use.
        Assert.Equal(1, MessageBoxesOnClick(Form.btnMAPrint))
        File.WriteAllLines(LabelFile, Label)
        Environment.SetEnvironmentVariable("DYMO_PRINTERS", "")
        Assert.Equal(1, MessageBoxesOnClick(Form.btnMAPrint))
        Assert.Null(Printed("First"))
    End Sub
End Class
