Option Strict On
Option Explicit On 

Imports Microsoft.Win32
Friend Class frmMain
    Inherits System.Windows.Forms.Form

    Private Const REGISTRY_KEY_BUFFER_SIZE As Short = 1024
    Private Const REGISTRY_LICENSING_CLASS As String = "Software\Predator\VirtualCNCCTL\Licensing Class"

    'array of dot names available from board registry
    Private m_strDotNameArray() As String

    Private Sub StringPoke()
        ' load captions
        Me.Text = LoadString(101)
        Me.lblLicense.Text = LoadString(102)
        Me.lblCurrent.Text = LoadString(107)
        Me.HelpButton_Renamed.Text = LoadString(103)
        Me.OKButton.Text = LoadString(104)
        Me.CancelButton_Renamed.Text = LoadString(105)
    End Sub

    Private Sub CancelButton_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton_Renamed.Click
        Me.Close()
    End Sub

    Private Sub frmMain_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        ' Activated runs after Load, so this sees the list that LoadComboBox built. A missing key
        ' or a key with no values leaves it Nothing or empty, and the dialog warns and closes the
        ' first time it is shown.
        If m_strDotNameArray Is Nothing OrElse m_strDotNameArray.Length = 0 Then
            PMsgBox(LoadString(106), MsgBoxStyle.OkOnly)
            Me.Close()
        End If

    End Sub

    Private Sub HelpButton_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HelpButton_Renamed.Click
        ShowHelpMapNumber(HH_DEFAULT_HELPFILE_ID, HELP_MAIN)
    End Sub

    Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
        Dim strDotName As String

        ' With DropDownList, -1 only happens when no entry matched the current value.
        If Me.cmbLicense.SelectedIndex = -1 Then
            PMsgBox(LoadString(113), MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        'if current reading is different from selected read
        ' save current reading
        If Me.cmbLicense.Text <> Me.txtCurrent.Text Then
            'convert user text to dot name
            strDotName = GetDotNameFromUserText(Me.cmbLicense.Text)
            Dim RegSettingsObj As New CRegSettings
            ' This uses the same key and value name that LoadComboBox reads, so the next opening
            ' shows this choice as current.
            RegSettingsObj.SaveMachineStringValue(REGISTRY_LICENSING_CLASS, Nothing, strDotName)
            RegSettingsObj = Nothing
        End If

        Me.Close()
    End Sub

    Private Sub frmMain_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        'look for form help key
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F1 Then
            ShowHelpMapNumber(HH_DEFAULT_HELPFILE_ID, HELP_MAIN)
        End If

    End Sub

    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Call the form's Poke method
        StringPoke()

        HTMLHelp.DisableWTH(Me)
        'center the form
        CenterForm(Me)

        Image1.Image = My.Resources.bmpAbout
        Me.Icon = My.Resources.icoForm

        Me.LoadComboBox()

    End Sub

    Private Sub LoadComboBox()
        Dim strDotName As String

        PopulateDotNames()

        If m_strDotNameArray Is Nothing OrElse m_strDotNameArray.Length = 0 Then
        Else
            With New CRegSettings
                'read board registry, translate and display
                strDotName = .GetMachineStringValue(REGISTRY_LICENSING_CLASS, Nothing, "")
                ' convert to user text
                Me.txtCurrent.Text = GetUserTextFromDotName(strDotName)
                Me.txtCurrent.ReadOnly = True
                Me.txtCurrent.BackColor = System.Drawing.SystemColors.Control

                Dim iIndex As Integer
                Dim strStringTableUserText As String

                ' This reuses strDotName. The current value already lives in txtCurrent.
                For Each strDotName In m_strDotNameArray
                    'translate each dot name to string table text
                    strStringTableUserText = GetUserTextFromDotName(strDotName)
                    iIndex = Me.cmbLicense.Items.Add(strStringTableUserText)
                    'check for a match with current value
                    If strStringTableUserText = Me.txtCurrent.Text Then
                        'select a match with current value
                        Me.cmbLicense.SelectedIndex = iIndex
                    End If
                Next 'strDotName
            End With
        End If

    End Sub

    Private Function PopulateDotNames() As Boolean

        Dim rkBoardGroup As RegistryKey
        Dim iCount As Integer

        PopulateDotNames = False

        ' Erase sets the array to Nothing, so a failed read never leaves an earlier list behind.
        Erase m_strDotNameArray

        Try
            'Open registry key
            rkBoardGroup = Registry.LocalMachine.OpenSubKey(REGISTRY_LICENSING_CLASS)

            'find out how many members in array
            ' loop thru all values, get value
            iCount = 0
            ' If the key is missing, OpenSubKey gives Nothing and this line throws. The Catch
            ' swallows it, so m_strDotNameArray stays Nothing.
            Dim strValueNames() As String = rkBoardGroup.GetValueNames
            ' There is one slot per distinct dot name, so the default value, which repeats a
            ' registered one, is not listed twice. The value data, not the value name, becomes
            ' the dot name.
            ReDim m_strDotNameArray(strValueNames.Length - 1)
            Dim strValue As String
            Dim strValueName As String
            For Each strValueName In strValueNames
                ' If a value cannot be converted, the loop stops here and the remaining slots stay
                ' Nothing.
                strValue = CStr(rkBoardGroup.GetValue(strValueName))
                If ValueIsUnique(strValue) Then
                    m_strDotNameArray(iCount) = strValue
                    iCount += 1
                End If
            Next 'strValueName
            ReDim Preserve m_strDotNameArray(iCount - 1)

            rkBoardGroup.Close()

            PopulateDotNames = True
        Catch
            If Not rkBoardGroup Is Nothing Then rkBoardGroup.Close()
        End Try

    End Function

    Private Function GetDotNameFromUserText(ByVal strUserText As String) As String

        'need to convert string table text value into dot name

        GetDotNameFromUserText = strUserText

        ' Cases are tested in order, so if two string IDs load the same text, the first one listed
        ' wins.
        Select Case strUserText
            Case LoadString(200)
                GetDotNameFromUserText = "PVEditorSIMLibrary.VVCNCCTLSIM"
            Case LoadString(201)
                GetDotNameFromUserText = "PVDNCSIMLibrary.VVCNCCTLSIM"
            Case LoadString(206)
                GetDotNameFromUserText = "PVCNCBobCADLibrary.VVCNCCTLSIM"

            Case LoadString(209)
                GetDotNameFromUserText = "PVCNCVeritasCNCLibrary.VVCNCCTLSIM"

            Case LoadString(208)
                GetDotNameFromUserText = "PVCNCBoschLibrary.VVCNCCTLSIM"


        End Select

    End Function
    Private Function GetUserTextFromDotName(ByVal strDotName As String) As String

        'need to convert dot name to string table text value

        GetUserTextFromDotName = strDotName

        Select Case strDotName
            Case "PVEditorSIMLibrary.VVCNCCTLSIM"
                GetUserTextFromDotName = LoadString(200)
            Case "PVDNCSIMLibrary.VVCNCCTLSIM"
                GetUserTextFromDotName = LoadString(201)
            Case "PVCNCBobCADLibrary.VVCNCCTLSIM"
                GetUserTextFromDotName = LoadString(206)

            Case "PVCNCVeritasCNCLibrary.VVCNCCTLSIM"

                GetUserTextFromDotName = LoadString(209)
            Case "PVCNCBoschLibrary.VVCNCCTLSIM"

                GetUserTextFromDotName = LoadString(208)
        End Select

    End Function


    ''' <summary>
    ''' m_strDotNameArray must be filled first; For Each over Nothing throws.
    ''' </summary>
    Private Function ValueIsUnique(ByVal strValue As String) As Boolean
        Dim strEntry As String

        ValueIsUnique = True

        For Each strEntry In m_strDotNameArray
            If strEntry = strValue Then
                ValueIsUnique = False
                Exit Function
            End If
        Next 'strEntry

    End Function

End Class
