Option Strict Off
Option Explicit On

Module HTMLHelp
	
	'API to display html help
	
	'Declares for the HTML Help API
	
	'Commands:
	Private Const HH_DISPLAY_TOPIC As Short = &H0s
	Private Const HH_DISPLAY_TOC As Short = &H1s
	Private Const HH_DISPLAY_INDEX As Short = &H2s
	Private Const HH_DISPLAY_SEARCH As Short = &H3s
	Private Const HH_DISPLAY_TEXT_POPUP As Short = &HEs
	Private Const HH_SET_WIN_TYPE As Short = &H4s
	Private Const HH_GET_WIN_TYPE As Short = &H5s
	Private Const HH_GET_WIN_HANDLE As Short = &H6s
	Private Const HH_HELP_CONTEXT As Short = &HFs
	Private Const HH_TP_HELP_CONTEXTMENU As Short = &H10s
	Private Const HH_TP_HELP_WM_HELP As Short = &H11s
	Private Const HH_CLOSE_ALL As Short = &H12s
	
	'Must be marked public, otherwise the API constant itself becomes
	' private, and will not be visible
	Public Const HH_DEFAULT_HELPFILE_ID As Short = &H1s
	Public Const HH_APPHELP_PLUS_WTH As Short = &H2s
	Public Const HH_APPHELP_PLUS_SHARED_WTH As Short = &H3s
	
	
	Private m_lParentHWnd As Integer
	Private m_lHTMLHelpWindowHandle As Integer
	
#If _MyType <> "Console" Then
	
	''' <summary>
	''' Three declarations of the same ANSI HtmlHelpA entry point, differing only in how dwData is
	''' passed: as a number (context number or 0), as a topic string, or as a search query structure
	''' by reference. Each returns the help window handle, or 0 if the window could not be opened.
	''' </summary>
	Public Declare Function HTMLHelp1 Lib "hhctrl.ocx" Alias "HtmlHelpA" (ByVal hwndCaller As Integer, ByVal pszFile As String, ByVal uCommand As Integer, ByVal dwData As Integer) As Integer
	Public Declare Function HTMLHelp2 Lib "hhctrl.ocx" Alias "HtmlHelpA" (ByVal hwndCaller As Integer, ByVal pszFile As String, ByVal uCommand As Integer, ByVal dwData As String) As Integer
	Public Declare Function HTMLHelp3 Lib "hhctrl.ocx" Alias "HtmlHelpA" (ByVal hwndCaller As Integer, ByVal pszFile As String, ByVal uCommand As Integer, ByRef dwData As HH_FTS_QUERY) As Integer
	
	'used with HH_DISPLAY_SEARCH
	Public Structure HH_FTS_QUERY
		Dim cbStruct As Integer
		Dim fUniCodeStrings As Integer
		Dim pszSearchQuery As String
		Dim iProximity As Integer
		Dim fStemmedSearch As Integer
		Dim fTitleOnly As Integer
		Dim fExecute As Integer
		Dim pszWindow As String
	End Structure
#End If
	
	
	''' <summary>
	''' Only code 1 maps to a file, EditorLicensingMgr.chm in the application folder. Any other code
	''' yields an empty path.
	''' </summary>
	Public Function SetHelpStrings(ByVal nHelpTypeCode As Short) As String
		SetHelpStrings = ""
		Select Case nHelpTypeCode
			Case HH_DEFAULT_HELPFILE_ID
				SetHelpStrings = My.Application.Info.DirectoryPath & "\EditorLicensingMgr.chm"
		End Select
	End Function
	
	'Shows in the 'Contents' tab
	'*fILE needs to be the compiled HELP file,
	'* intHelpFile is the file to display
	Public Function ShowHelpContents(ByVal intHelpFile As Short) As Integer
		' Only the handle from the latest help call is kept; each call overwrites it.
		m_lHTMLHelpWindowHandle = HTMLHelp1(m_lParentHWnd, SetHelpStrings(intHelpFile), HH_DISPLAY_TOC, 0)
		ShowHelpContents = m_lHTMLHelpWindowHandle
	End Function
	
	'Shows in the 'Index' tab
	'*fILE needs to be the compiled HELP file,
	'* intHelpFile is the file to display
	Public Function ShowHelpIndex(ByVal intHelpFile As Short) As Integer
		m_lHTMLHelpWindowHandle = HTMLHelp1(m_lParentHWnd, SetHelpStrings(intHelpFile), HH_DISPLAY_INDEX, 0)
		ShowHelpIndex = m_lHTMLHelpWindowHandle
	End Function
	
	'Shows in the 'Search' tab
	'*fILE needs to be the compiled HELP file,
	'* intHelpFile is the file to display
	Public Function ShowHelpSearch(ByVal intHelpFile As Short) As Integer
#If _MyType <> "Console" Then
		Dim HH_FTS As HTMLHelp.HH_FTS_QUERY
#End If
		' 32 = eight 4-byte fields in a 32-bit process, with the two strings passed as pointers.
		HH_FTS.cbStruct = 32
		' 0 means ANSI strings, matching the HtmlHelpA entry point.
		HH_FTS.fUniCodeStrings = 0
		' An empty query with fExecute 0 opens the Search tab without running a search.
		HH_FTS.pszSearchQuery = ""
		HH_FTS.fExecute = 0
		HH_FTS.iProximity = 0
		HH_FTS.fStemmedSearch = 0
		HH_FTS.fTitleOnly = 0
		HH_FTS.pszWindow = ""
		m_lHTMLHelpWindowHandle = HTMLHelp3(m_lParentHWnd, SetHelpStrings(intHelpFile), HH_DISPLAY_SEARCH, HH_FTS)
		ShowHelpSearch = m_lHTMLHelpWindowHandle
	End Function
	
	'Display the topic in the intHelpFile
	'* intHelpFile is the file to display
	'* strTopic is the html file name
	Public Function ShowHelpTopic(ByVal intHelpFile As Short, ByRef strTopic As String) As Integer
		' strTopic names a page inside the compiled help file.
		m_lHTMLHelpWindowHandle = HTMLHelp2(m_lParentHWnd, SetHelpStrings(intHelpFile), HH_DISPLAY_TOPIC, strTopic)
		ShowHelpTopic = m_lHTMLHelpWindowHandle
	End Function
	
	'Alias* HTMLHelp1
	'Display the context sensitive help topic in the intHelpFile
	'* intHelpFile is the file to display
	'* lngMapNumber is the Context (Map) number
	Public Function ShowHelpMapNumber(ByVal intHelpFile As Short, ByRef lngMapNumber As Integer) As Integer
		' lngMapNumber must be a context number mapped in the help file.
		m_lHTMLHelpWindowHandle = HTMLHelp1(m_lParentHWnd, SetHelpStrings(intHelpFile), HH_HELP_CONTEXT, lngMapNumber)
		ShowHelpMapNumber = m_lHTMLHelpWindowHandle
	End Function
	
	'The WhatsThis button is default on all forms.  Calling this method will disable
	'it on the Form that calls it.  This should be called int the Form_Load event.
	Public Sub DisableWTH(ByRef frm As System.Windows.Forms.Form)
		frm.HelpButton = False
	End Sub
End Module
