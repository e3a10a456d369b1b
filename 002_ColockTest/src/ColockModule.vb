Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Imports System

Module ColockModule
	
	''' <summary>
	''' Declare without a charset modifier marshals the String arguments as ANSI; the returned code
	''' is compared against the constants below.
	''' </summary>
	Declare Function cCheckLock Lib "clk.dll" (ByVal AppName As String, ByVal ParamFile As String, ByVal ParamEncPass As String, ByVal ParamEncMethod As Integer, ByVal HardwareIDMethod As Integer) As Integer
	
	'return codes of cCheck constants
	Public Const Successful As Integer = 3964 ' Program was successfully unprotected
	''' <summary>
	''' Only Successful means the check passed; each of these codes is a failure reason.
	''' </summary>
	Public Const InvalidActivationCode As Integer = 4903 ' Activation fail. Invalid activation code
	Public Const IniFileNotFound As Integer = 5253 ' Can not find the INI file
	Public Const IniFileDamagedOrIncorrectPassword As Integer = 7351 ' INI file damaged or incorrect encryption password
	Public Const UserCanceledActivation As Integer = 8301 ' Canceled by user
	Public Const EmptyUserActivationCode As Integer = 4201 ' You did not specify your activation code
	Public Const CanNotShowActivationWindow As Integer = 7830 ' Can not show the user activation window
	Public Const InvalidFileID As Integer = 6209 ' ini file hardware fingerprint differ from the pc
	Public Const ColockFunctionFailed As Integer = 1073 ' External function failed. For further information see the Help
	
End Module
