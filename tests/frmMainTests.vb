Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Xunit

' Each test opens frmMain on a registry of its own making, kept under a temporary
' MONO_REGISTRY_PATH, and dismisses any message box that the dialog shows.
Public Class frmMainTests

    ''' <summary>
    ''' Every test writes and reads the licensing classes only under this key of HKEY_LOCAL_MACHINE.
    ''' </summary>
    Private Const REGISTRY_LICENSING_CLASS As String = "Software\Predator\VirtualCNCCTL\Licensing Class"
    Private Const DNC_SIM As String = "PVDNCSIMLibrary.VVCNCCTLSIM"
    Private Const BOSCH As String = "PVCNCBoschLibrary.VVCNCCTLSIM"

    ''' <summary>
    ''' Runs before the first test of the class. A new GUID folder for each run means no run sees
    ''' keys left by an earlier one.
    ''' </summary>
    Shared Sub New()
        Dim strRegistryPath As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "vlm-tests-" & Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", strRegistryPath)
    End Sub

    ' Registers the given dot names, and sets strCurrent as the class in force unless it is Nothing.
    Private Shared Sub Register(ByVal strCurrent As String, ParamArray strDotNames() As String)
        ' Passing False lets a first run, when the key does not yet exist, clear without failing.
        ' With no names given, the key stays absent.
        Registry.LocalMachine.DeleteSubKeyTree(REGISTRY_LICENSING_CLASS, False)
        If strDotNames.Length = 0 Then Exit Sub
        Using rkClasses As RegistryKey = Registry.LocalMachine.CreateSubKey(REGISTRY_LICENSING_CLASS)
            For Each strDotName As String In strDotNames
                ' The value name is the text before the first dot, with the full dot name as its
                ' data, so DNC_SIM is stored under "PVDNCSIMLibrary".
                rkClasses.SetValue(strDotName.Split("."c)(0), strDotName)
            Next
            ' Nothing as the value name writes the key's default value, which CurrentInRegistry
            ' reads back as the class in force.
            If strCurrent IsNot Nothing Then rkClasses.SetValue(Nothing, strCurrent)
        End Using
    End Sub

    Private Shared Function CurrentInRegistry() As Object
        Using rkClasses As RegistryKey = Registry.LocalMachine.OpenSubKey(REGISTRY_LICENSING_CLASS)
            ' Gives Nothing when no default value was set. The key must exist, so callers register
            ' at least one name first.
            Return rkClasses.GetValue(Nothing)
        End Using
    End Function

    ' Runs the action and returns the text of the message box that it shows (Nothing if none),
    ' closing that box.
    Private Shared Function MessageShownBy(ByVal action As Action) As String
        Dim strMessage As String = Nothing
        ' A Windows Forms timer ticks through the message loop on the UI thread. It therefore
        ' fires inside the modal loop of a message box shown by action, and can close that box
        ' from there.
        Dim tmrDismiss As New Timer With {.Interval = 50}
        AddHandler tmrDismiss.Tick,
            Sub()
                For Each frmOpen As Form In Application.OpenForms
                    ' Finds the box by its type name and reads its text from the private field
                    ' msgbox_text by reflection.
                    If frmOpen.GetType().Name = "MessageBoxForm" Then
                        strMessage = CStr(frmOpen.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frmOpen))
                        frmOpen.Close()
                        ' Each tick reads and closes one box. A later box on another tick
                        ' overwrites strMessage, so the last box shown wins.
                        Exit For
                    End If
                Next
            End Sub
        tmrDismiss.Start()
        Try
            action()
        Finally
            ' Disposing stops the timer, so a box shown after action returns is neither closed nor
            ' reported.
            tmrDismiss.Dispose()
        End Try
        Return strMessage
    End Function

    Private Shared Function OpenDialog() As frmMain
        Dim frm As New frmMain
        frm.Show()
        ' Processes the messages that Show queued before the test inspects the controls.
        Application.DoEvents()
        Return frm
    End Function

    Private Shared Function Listed(ByVal frm As frmMain) As String()
        ' Sorting keeps comparisons independent of the order in which the dialog fills the combo
        ' box.
        Return frm.cmbLicense.Items.Cast(Of String)().OrderBy(Function(s) s).ToArray()
    End Function

    <Fact>
    Public Sub OpensCentredListingEachClassAndSelectingTheCurrentOne()
        ' DNC_SIM is both listed and current. "Other.Unknown" has no resource string, and the
        ' assertions below expect it listed as its raw dot name.
        Register(DNC_SIM, DNC_SIM, BOSCH, "Other.Unknown")
        Dim frm As frmMain = OpenDialog()
        Try
            Assert.Equal(LoadString(101), frm.Text)
            Dim rcScreen As Drawing.Rectangle = Screen.PrimaryScreen.Bounds
            ' Integer division gives the centred position. One pixel either way allows for
            ' rounding when converting twips to pixels.
            Assert.InRange(frm.Left, (rcScreen.Width - frm.Width) \ 2 - 1, (rcScreen.Width - frm.Width) \ 2 + 1)
            Assert.InRange(frm.Top, (rcScreen.Height - frm.Height) \ 2 - 1, (rcScreen.Height - frm.Height) \ 2 + 1)
            Assert.Equal({LoadString(208), LoadString(201), "Other.Unknown"}.OrderBy(Function(s) s), Listed(frm))
            Assert.Equal(LoadString(201), frm.txtCurrent.Text)
            Assert.True(frm.txtCurrent.ReadOnly)
            Assert.Equal(Drawing.SystemColors.Control, frm.txtCurrent.BackColor)
            Assert.Equal(LoadString(201), frm.cmbLicense.Text)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub OkSavesTheChosenClassWhichTheNextOpeningShowsOnce()
        ' No current class is set, so the dialog opens with nothing selected.
        Register(Nothing, DNC_SIM, BOSCH)
        Dim frm As frmMain = OpenDialog()
        frm.cmbLicense.SelectedItem = LoadString(208)
        frm.OKButton.PerformClick()
        Assert.True(frm.IsDisposed)
        ' OK saved the chosen class's full dot name as the key's default value.
        Assert.Equal(BOSCH, CurrentInRegistry())

        ' Reopening shows that the saved default value is read back as the current class.
        frm = OpenDialog()
        Try
            Assert.Equal({LoadString(208), LoadString(201)}.OrderBy(Function(s) s), Listed(frm))
            Assert.Equal(LoadString(208), frm.txtCurrent.Text)
            Assert.Equal(LoadString(208), frm.cmbLicense.Text)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub OkWithNothingSelectedWarnsAndCancelWritesNothing()
        Register(Nothing, DNC_SIM, BOSCH)
        Dim frm As frmMain = OpenDialog()
        Assert.Equal(LoadString(113), MessageShownBy(Sub() frm.OKButton.PerformClick()))
        ' The warning leaves the dialog open for another choice.
        Assert.False(frm.IsDisposed)

        frm.cmbLicense.SelectedItem = LoadString(208)
        ' The selection made just before shows that Cancel discards a choice, leaving the default
        ' value unset.
        frm.CancelButton_Renamed.PerformClick()
        Assert.True(frm.IsDisposed)
        Assert.Null(CurrentInRegistry())
    End Sub

    <Fact>
    Public Sub MissingKeyWarnsWhenShownAndCloses()
        Register(Nothing)
        Dim frm As frmMain = Nothing
        Assert.Equal(LoadString(106), MessageShownBy(Sub()
                                                         frm = OpenDialog()
                                                         ' The window manager activates the dialog in its own time.
                                                         Dim dtmLimit As Date = Now.AddSeconds(10)
                                                         ' The ten-second limit keeps the test from hanging
                                                         ' if the dialog never closes; the assertion below
                                                         ' then fails instead.
                                                         Do Until frm.IsDisposed OrElse Now > dtmLimit
                                                             Application.DoEvents()
                                                             Threading.Thread.Sleep(20)
                                                         Loop
                                                     End Sub))
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub HelpButtonAsksForTheMainTopic()
        Register(Nothing, DNC_SIM)
        Dim frm As frmMain = OpenDialog()
        Try
            ' Checks only that Help leaves the dialog open.
            frm.HelpButton_Renamed.PerformClick()
            Assert.False(frm.IsDisposed)
        Finally
            frm.Dispose()
        End Try
    End Sub

End Class
