Option Strict Off
Option Explicit On

Namespace TeltaDexCryptLib
Public Class TeltaDexCrypt
	''' <summary>
	''' Declarations from KBTeltaDex32.dll and kernel32.dll; the startup and process structures are
	''' passed ByRef, so the native side receives references it can fill.
	''' </summary>
	Private Declare Function KBCreateProcess Lib "KBTeltaDex32.dll" (ByVal strClassName As String, ByVal strFileName As String, ByRef Start_Info As STARTUPINFO, ByRef Proc_Info As PROCESS_INFORMATION) As Boolean
	Private Declare Function KBSaveToInputFile Lib "KBTeltaDex32.dll" (ByVal strClassName As String, ByVal strFileName As String) As Boolean
	Private Declare Function KBReadFromOutputFile Lib "KBTeltaDex32.dll" (ByVal strClassName As String, ByRef strOutput As String) As Boolean
	Private Declare Function CreateProcess Lib "kernel32.dll" (ByVal lpApplicationName As String, ByVal lpCommandLine As String, ByVal lpProcessAttributes As IntPtr, ByVal lpThreadAttributes As IntPtr, ByVal bInheritHandles As Boolean, ByVal dwCreationFlags As UInteger, ByVal lpEnvironment As IntPtr, ByVal lpCurrentDirectory As String, ByRef lpStartupInfo As STARTUPINFO, ByRef lpProcessInformation As PROCESS_INFORMATION) As Boolean
	
	''' <summary>
	''' Points KBReadFromOutputFile at OUTPUT.XML in the startup folder, the same path F예금주조회 hands
	''' to the external tool; the text it reads arrives in the local strOutput.
	''' </summary>
	Public Shared Sub F결과확인()
		
		Dim strOutput As String
		Dim strINPUT_XML_FILE As String
		Dim strOutput_XML_FILE As String
		strOutput = ""
		
		' Gives the shared config.XDIR a trailing backslash so file names can be appended
		' directly, e.g. "C:\App" becomes "C:\App\" and PARAM.XML becomes "C:\App\PARAM.XML".
		If util.drRIGHT(Application.StartupPath, 1) = "\" Then
			config.XDIR = Application.StartupPath
		Else
			config.XDIR = Application.StartupPath & "\"
		End If
		
		strINPUT_XML_FILE = config.XDIR & "PARAM.XML"
		strOutput_XML_FILE = config.XDIR & "OUTPUT.XML"
		
		Call KBReadFromOutputFile(strOutput_XML_FILE, strOutput)
	End Sub
	
	''' <summary>
	''' Writes the request XML to PARAM.XML, then starts KBKTCLASS32.EXE with the input and output
	''' file paths as arguments.
	''' </summary>
	Public Shared Sub F예금주조회()
		Dim strCmd, strSIP As String
		Dim strOutput, strCMD2 As String
		Dim strINPUT_XML_FILE As String
		Dim strOutput_XML_FILE As String

		Dim strTeltaDexUse As String
		Dim TeltaDexSavePath As String
		Dim strMsgClsID As String
		Dim biHTML As String
		
		strSIP = util.IPAddress2()
		TeltaDexSavePath = "C:\Kstar32\"
		strMsgClsID = "KBBARFC07CL"
		strTeltaDexUse = "Y"
		biHTML = "1"
		' The request carries the message class ID, the BIHTML flag, this PC's address from
		' util.IPAddress2 and the save folder.
		strCMD2 = "<BRMSG><MSGCLSID>" & strMsgClsID & "</MSGCLSID><BIHTML>" & biHTML & "</BIHTML><SIP>" & strSIP & "</SIP><SAVEPATH>" & TeltaDexSavePath & "</SAVEPATH></BRMSG>"
		strOutput = ""

		If util.drRIGHT(Application.StartupPath, 1) = "\" Then
			config.XDIR = Application.StartupPath
		Else
			config.XDIR = Application.StartupPath & "\"
		End If
		
		strINPUT_XML_FILE = config.XDIR & "PARAM.XML"
		strOutput_XML_FILE = config.XDIR & "OUTPUT.XML"
		
		' The request file has to exist before the tool starts, because the tool only gets its
		' path as an argument.
		Call KBSaveToInputFile(strINPUT_XML_FILE, strCMD2)

		Dim VBStartupInfo As New STARTUPINFO
		Dim VBProcessInfo As New PROCESS_INFORMATION
		
		strCmd = "KBKTCLASS32.EXE " & strINPUT_XML_FILE & " " & strOutput_XML_FILE
		
		Dim di As New ProcessStartInfo(config.XDIR & "KBKTCLASS32.EXE", "KBKTCLASS32.EXE " & strINPUT_XML_FILE & " " & strOutput_XML_FILE)
		
		' The executable comes from XDIR itself, but relative paths used by the tool resolve
		' against XDIR's libnet subfolder.
		di.WorkingDirectory = config.XDIR & "libnet\"
		di.WindowStyle = ProcessWindowStyle.Normal

		' Process.Start returns at once without waiting, so OUTPUT.XML may not be written yet when
		' this sub ends.
		Using started As Process = Process.Start(di)
		End Using
		
	End Sub
	
	''' <summary>
	''' The message box blocks until dismissed; only then is KBCreateProcess asked to launch the
	''' fixed utility path.
	''' </summary>
	Public Shared Sub TeltaDexMessageBox()
		MessageBox.Show("test")
		Dim VBStartupInfo As New STARTUPINFO
		Dim VBProcessInfo As New PROCESS_INFORMATION

		Dim strCMD As String
		Dim strCMD2 As String

		strCMD = "BAROUP.EXE"

		strCMD2 = "C:\Kstar32\KBSUTIL32.EXE"


		Call KBCreateProcess(strCMD, strCMD2, VBStartupInfo, VBProcessInfo)


	End Sub

	#Region "Constructor/Destructor"
	Public Sub New()
		MyBase.New
	End Sub

	#End Region

End Class
End Namespace
