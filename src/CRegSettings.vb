' Reads, writes and removes named values and whole subkeys under two registry roots, with one set
' of methods for the machine hive and a matching set for the user hive. Each method opens its own
' key, does one operation and closes the key again, so the class keeps no state between calls and
' the calls may come in any order. Option Strict Off lets the Object that the registry returns be
' assigned straight to a String or Integer variable, with the conversion done at run time.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Wraps registry access for the whole machine (LocalMachine) and the current user (CurrentUser).
''' Reads fall back to the caller's default, and writes and deletes report success as a Boolean.
''' Every registry error is swallowed by a Catch. The reads and deletes close there a key that the error left open.
''' </summary>
Friend Class CRegSettings
	
	''' <summary>
	''' Opens the key read-only, and a missing key or value leaves the default. A stored DWORD of 5
	''' comes back as "5" through the implicit conversion. A value that cannot become a String, such
	''' as a multi-string array, throws and falls to the Catch, which also returns the default.
	''' </summary>
	Function GetMachineStringValue(ByVal strRegistryKey As String, ByVal strItemName As String, ByVal strDefault As String) As String
		Dim clsRegistry As Microsoft.Win32.RegistryKey
		Dim strValue As String
		
		
		strValue = strDefault
		
		Try 
			
			clsRegistry = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(strRegistryKey)
			
			If Not clsRegistry Is Nothing Then
				
				Dim strFind As String
				strFind = clsRegistry.GetValue(strItemName)
				If Not strFind Is Nothing Then
					strValue = strFind
				End If
				
				clsRegistry.Close()
				
			End If
			
		Catch
			If Not clsRegistry Is Nothing Then clsRegistry.Close()
		End Try
		
		
		GetMachineStringValue = strValue
		
	End Function
	
	''' <summary>
	''' Follows the same flow as the string read, but the conversion runs to Integer. A DWORD comes
	''' back as it is, a string value "12" becomes 12, and "abc" throws, so the Catch leaves
	''' lDefault.
	''' </summary>
	Function GetMachineDWORDValue(ByVal strRegistryKey As String, ByVal strItemName As String, ByVal lDefault As Integer) As Integer
		Dim clsRegistry As Microsoft.Win32.RegistryKey
		Dim lValue As Integer
		
		lValue = lDefault
		
		Try 
			
			clsRegistry = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(strRegistryKey)
			
			If Not clsRegistry Is Nothing Then
				
				Dim objFind As Object
				objFind = clsRegistry.GetValue(strItemName)
				If Not objFind Is Nothing Then
					lValue = objFind
				End If
				
				clsRegistry.Close()
				
			End If
			
		Catch
			If Not clsRegistry Is Nothing Then clsRegistry.Close()
		End Try
		
		
		GetMachineDWORDValue = lValue
		
	End Function
	
	''' <summary>
	''' CreateSubKey opens the key for writing, creating it and any missing parents first. SetValue
	''' with a String stores a string value and replaces any earlier value of that name, whatever
	''' its kind. The result becomes True once the Try runs without an exception, and stays False
	''' otherwise.
	''' </summary>
	Function SaveMachineStringValue(ByRef strRegistryKey As String, ByRef strItemName As String, ByRef strValue As String) As Boolean
		Dim clsRegistryWrite As Microsoft.Win32.RegistryKey
		
		SaveMachineStringValue = False
		
		Try 
			
			clsRegistryWrite = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(strRegistryKey)
			
			If Not clsRegistryWrite Is Nothing Then
				
				clsRegistryWrite.SetValue(strItemName, strValue)
				
				clsRegistryWrite.Close()
				
			End If
			
			SaveMachineStringValue = True
			
		Catch
		End Try
		
	End Function
	
	''' <summary>
	''' Passing an Integer to SetValue makes the registry store a DWORD, which GetMachineDWORDValue
	''' can read back.
	''' </summary>
	Function SaveMachineDWORDValue(ByRef strRegistryKey As String, ByRef strItemName As String, ByRef lValue As Integer) As Boolean
		Dim clsRegistryWrite As Microsoft.Win32.RegistryKey
		
		SaveMachineDWORDValue = False
		
		Try 
			
			clsRegistryWrite = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(strRegistryKey)
			
			If Not clsRegistryWrite Is Nothing Then
				
				clsRegistryWrite.SetValue(strItemName, lValue)
				
				clsRegistryWrite.Close()
				
			End If
			
			SaveMachineDWORDValue = True
			
		Catch
		End Try
		
	End Function
	
	''' <summary>
	''' Mirrors GetMachineStringValue against the current user's hive, with the same conversions and
	''' fall-backs.
	''' </summary>
	Function GetUserStringValue(ByVal strRegistryKey As String, ByVal strItemName As String, ByVal strDefault As String) As String
		Dim clsRegistry As Microsoft.Win32.RegistryKey
		Dim strValue As String
		
		
		strValue = strDefault
		
		Try 
			
			clsRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(strRegistryKey)
			
			If Not clsRegistry Is Nothing Then
				
				Dim strFind As String
				strFind = clsRegistry.GetValue(strItemName)
				If Not strFind Is Nothing Then
					strValue = strFind
				End If
				
				clsRegistry.Close()
				
			End If
			
		Catch
			If Not clsRegistry Is Nothing Then clsRegistry.Close()
		End Try
		
		
		GetUserStringValue = strValue
		
	End Function
	
	''' <summary>
	''' Mirrors GetMachineDWORDValue against the current user's hive.
	''' </summary>
	Function GetUserDWORDValue(ByVal strRegistryKey As String, ByVal strItemName As String, ByVal lDefault As Integer) As Integer
		Dim clsRegistry As Microsoft.Win32.RegistryKey
		Dim lValue As Integer
		
		lValue = lDefault
		
		Try 
			
			clsRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(strRegistryKey)
			
			If Not clsRegistry Is Nothing Then
				
				Dim objFind As Object
				objFind = clsRegistry.GetValue(strItemName)
				If Not objFind Is Nothing Then
					lValue = objFind
				End If
				
				clsRegistry.Close()
				
			End If
			
		Catch
			If Not clsRegistry Is Nothing Then clsRegistry.Close()
		End Try
		
		
		GetUserDWORDValue = lValue
		
	End Function
	
	''' <summary>
	''' Mirrors SaveMachineStringValue against the current user's hive.
	''' </summary>
	Function SaveUserStringValue(ByRef strRegistryKey As String, ByRef strItemName As String, ByRef strValue As String) As Boolean
		Dim clsRegistryWrite As Microsoft.Win32.RegistryKey
		
		SaveUserStringValue = False
		
		Try 
			
			clsRegistryWrite = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(strRegistryKey)
			
			If Not clsRegistryWrite Is Nothing Then
				
				clsRegistryWrite.SetValue(strItemName, strValue)
				
				clsRegistryWrite.Close()
				
			End If
			
			SaveUserStringValue = True
			
		Catch
		End Try
		
	End Function
	
	''' <summary>
	''' Mirrors SaveMachineDWORDValue, storing a DWORD under the current user's hive.
	''' </summary>
	Function SaveUserDWORDValue(ByRef strRegistryKey As String, ByRef strItemName As String, ByRef lValue As Integer) As Boolean
		Dim clsRegistryWrite As Microsoft.Win32.RegistryKey
		
		SaveUserDWORDValue = False
		
		Try 
			
			clsRegistryWrite = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(strRegistryKey)
			
			If Not clsRegistryWrite Is Nothing Then
				
				clsRegistryWrite.SetValue(strItemName, lValue)
				
				clsRegistryWrite.Close()
				
			End If
			
			SaveUserDWORDValue = True
			
		Catch
		End Try
		
	End Function
	
	''' <summary>
	''' The parent is opened writable because DeleteSubKeyTree needs write access, and that call
	''' removes the subkey with all its children and values. A missing parent leaves clsRegistry as
	''' Nothing, so the next call throws and the method returns False. A missing child also throws,
	''' so False can mean there was nothing to delete.
	''' </summary>
	Function DeleteMachineKey(ByVal strParentKey As String, ByVal strKeyToDelete As String) As Boolean
		
		Dim clsRegistry As Microsoft.Win32.RegistryKey
		
		DeleteMachineKey = False
		
		Try 
			
			
			clsRegistry = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(strParentKey, True)
			
			clsRegistry.DeleteSubKeyTree(strKeyToDelete)
			
			clsRegistry.Close()
			
			DeleteMachineKey = True
			
		Catch
			If Not clsRegistry Is Nothing Then clsRegistry.Close()
		End Try
		
	End Function
	
	''' <summary>
	''' Follows the same steps and the same False cases as DeleteMachineKey, under the current
	''' user's hive.
	''' </summary>
	Function DeleteUserKey(ByVal strParentKey As String, ByVal strKeyToDelete As String) As Boolean
		
		Dim clsRegistry As Microsoft.Win32.RegistryKey
		
		DeleteUserKey = False
		
		Try 
			
			
			clsRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(strParentKey, True)
			
			clsRegistry.DeleteSubKeyTree(strKeyToDelete)
			
			clsRegistry.Close()
			
			DeleteUserKey = True
			
		Catch
			If Not clsRegistry Is Nothing Then clsRegistry.Close()
		End Try
		
	End Function
	
	
	''' <summary>
	''' Removes one named value. DeleteValue throws when the name is absent, so the result is False
	''' both for a failed delete and for a value that never existed.
	''' </summary>
	Function DeleteMachineItem(ByVal strRegistryKey As String, ByVal strItemName As String) As Boolean
		
		Dim clsRegistry As Microsoft.Win32.RegistryKey
		
		DeleteMachineItem = False
		
		Try 
			
			
			clsRegistry = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(strRegistryKey, True)
			
			clsRegistry.DeleteValue(strItemName)
			
			clsRegistry.Close()
			
			DeleteMachineItem = True
			
		Catch
			If Not clsRegistry Is Nothing Then clsRegistry.Close()
		End Try
		
	End Function
	
	''' <summary>
	''' Follows the same steps and the same False cases as DeleteMachineItem, under the current
	''' user's hive.
	''' </summary>
	Function DeleteUserItem(ByVal strRegistryKey As String, ByVal strItemName As String) As Boolean
		
		Dim clsRegistry As Microsoft.Win32.RegistryKey
		
		DeleteUserItem = False
		
		Try 
			
			
			clsRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(strRegistryKey, True)
			
			clsRegistry.DeleteValue(strItemName)
			
			clsRegistry.Close()
			
			DeleteUserItem = True
			
		Catch
			If Not clsRegistry Is Nothing Then clsRegistry.Close()
		End Try
		
	End Function
End Class
