Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Module modGlobal
	
	'Help file IDs:
	Public Const HELP_MAIN As Short = 100
	
	
	''' <summary>
	''' Returns the resource "str" plus the ID with %1 to %7 filled in. Any runtime error returns
	''' "###STRING RESOURCE ERROR###" instead of raising.
	''' </summary>
	Public Function LoadString(ByVal lStringID As Integer, Optional ByVal strArg1 As String = "", Optional ByVal strArg2 As String = "", Optional ByVal strArg3 As String = "", Optional ByVal strArg4 As String = "", Optional ByVal strArg5 As String = "", Optional ByVal strArg6 As String = "", Optional ByVal strArg7 As String = "") As String
		
		'To load strings from the resource DLL.  When loading a resource string, you may define
		'pointers (%1) embedded in the string.  These pointers allow the programmer to substitute
		'in variables at runtime.
		
		'Parameters:
		'    lStringID:         Index of the string in VirtualLicensingMgr.DLL's string resource catalog
		'    strArg1:           Substitution text for pointer %1 embedded in the resource string
		'    strArg2:           Substitution text for pointer %2 embedded in the resource string
		'    strArg3:           Substitution text for pointer %3 embedded in the resource string
		'    strArg4:           Substitution text for pointer %4 embedded in the resource string
		'    strArg5:           Substitution text for pointer %5 embedded in the resource string
		'    strArg6:           Substitution text for pointer %6 embedded in the resource string
		'    strArg7:           Substitution text for pointer %7 embedded in the resource string
		
		'Example usage:
		'lblRandomText.Caption = LoadResString(5000, "King George", "Abraham Lincoln", "Thomas Jefferson")
		
		'If the value in the string resource file is:
		'"President %1 was better than President %2, but he's no %3."
		'the resulting text is:
		'"President King George was better than President Abraham Lincoln, but he's no Thomas Jefferson."
		
		'Optionally, you can specify the resource index and the arguments:
		
	On Error GoTo Err_Handler
		
		Dim lPos As Integer
		Dim strBefore As String
		Dim strAfter As String
		
		' ID 101 reads the key "str101"; the current UI culture picks the translation.
		LoadString = My.Resources.ResourceManager.GetString("str" & CStr(lStringID))
		
		' An empty argument skips its step, so its placeholder stays in the text. Only the first
		' occurrence of each placeholder is replaced. Steps run from %1 to %7 in order, so
		' argument text that contains a higher placeholder such as "%3" is itself substituted by a
		' later step.
		If strArg1 <> "" Then
			lPos = InStr(LoadString, "%1")
			If lPos <> 0 Then
				strBefore = Left(LoadString, lPos - 1)
				' strAfter is all text after the two-character placeholder. For "Max %1 seats":
				' lPos = 5, strBefore = "Max " (4 chars), strAfter = Right(s, 12 - 4 - 2) = "
				' seats".
				strAfter = Right(LoadString, Len(LoadString) - Len(strBefore) - 2)
				LoadString = strBefore & strArg1 & strAfter
			End If
		End If
		
		If strArg2 <> "" Then
			lPos = InStr(LoadString, "%2")
			If lPos <> 0 Then
				strBefore = Left(LoadString, lPos - 1)
				strAfter = Right(LoadString, Len(LoadString) - Len(strBefore) - 2)
				LoadString = strBefore & strArg2 & strAfter
			End If
		End If
		
		If strArg3 <> "" Then
			lPos = InStr(LoadString, "%3")
			If lPos <> 0 Then
				strBefore = Left(LoadString, lPos - 1)
				strAfter = Right(LoadString, Len(LoadString) - Len(strBefore) - 2)
				LoadString = strBefore & strArg3 & strAfter
			End If
		End If
		
		If strArg4 <> "" Then
			lPos = InStr(LoadString, "%4")
			If lPos <> 0 Then
				strBefore = Left(LoadString, lPos - 1)
				strAfter = Right(LoadString, Len(LoadString) - Len(strBefore) - 2)
				LoadString = strBefore & strArg4 & strAfter
			End If
		End If
		
		If strArg5 <> "" Then
			lPos = InStr(LoadString, "%5")
			If lPos <> 0 Then
				strBefore = Left(LoadString, lPos - 1)
				strAfter = Right(LoadString, Len(LoadString) - Len(strBefore) - 2)
				LoadString = strBefore & strArg5 & strAfter
			End If
		End If
		
		If strArg6 <> "" Then
			lPos = InStr(LoadString, "%6")
			If lPos <> 0 Then
				strBefore = Left(LoadString, lPos - 1)
				strAfter = Right(LoadString, Len(LoadString) - Len(strBefore) - 2)
				LoadString = strBefore & strArg6 & strAfter
			End If
		End If
		
		If strArg7 <> "" Then
			lPos = InStr(LoadString, "%7")
			If lPos <> 0 Then
				strBefore = Left(LoadString, lPos - 1)
				strAfter = Right(LoadString, Len(LoadString) - Len(strBefore) - 2)
				LoadString = strBefore & strArg7 & strAfter
			End If
		End If
		
		Exit Function
		
Err_Handler: 
		LoadString = "###STRING RESOURCE ERROR###"
	End Function
	
	
	''' <summary>
	''' Centres on the full bounds of the primary screen, not the working area or the form's own
	''' monitor. Only X and Y are applied, so the 0 width and height are ignored. Example: screen
	''' 1920 wide, form 800 wide gives X = 560.
	''' </summary>
	Public Sub CenterForm(ByRef frm As System.Windows.Forms.Form)
		frm.SetBounds(VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(frm.Width)) \ 2, VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(frm.Height)) \ 2, 0, 0, System.Windows.Forms.BoundsSpecified.X Or System.Windows.Forms.BoundsSpecified.Y)
	End Sub
	
	''' <summary>
	''' The caption is always the product name. lStyle 0 shows only an OK button. Returns the
	''' MsgBoxResult value of the clicked button.
	''' </summary>
	Public Function PMsgBox(ByVal strMessage As String, Optional ByVal lStyle As Integer = 0) As Integer
		PMsgBox = MsgBox(strMessage, lStyle, My.Application.Info.ProductName)
	End Function
End Module
