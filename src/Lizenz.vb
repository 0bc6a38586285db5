Option Strict Off
Option Explicit On

''' <summary>
''' The library is only loaded on the first call to one of these functions, so a missing sevLock.dll
''' fails at that call rather than at program start.
''' </summary>
Module Lizenz
	
	'--- Benutzerdefinierte Fehlercodes 1-99
	Enum eErrorCode
		''' <summary>
		''' The codes after ErrorCode_NoDevLicense are numbered implicitly (NoInit = 2 up to
		''' DeleteFile = 11), so inserting or reordering a member shifts every later value away from
		''' what sevLock_LastErrorCode returns.
		''' </summary>
		ErrorCode_None = 0
		'Dev Lizenz fehlt, wenden Sie sich an seven lock software
		ErrorCode_NoDevLicense = 1
		'Mit sevLock_Init initialisieren
		ErrorCode_NoInit
		'Die Funktion sevLock_Startup wurde nicht aufgerufen.
		ErrorCode_NoAppID
		'Benötigte Benutzerdaten nicht gefunden
		ErrorCode_MissingUserData
		ErrorCode_SaveReg
		ErrorCode_DeleteReg
		'Tatsächliche Zeit hat sich geändert, es liegt ein Verstoß gegen die Policy vor.
		ErrorCode_WrongDate
		'Anzahl der erlaubten Programmstarts wurde überschritten.
		ErrorCode_RestartExceeded
		ErrorCode_InvalidFile
		ErrorCode_NoUserData
		ErrorCode_DeleteFile
		ErrorCode_Unknown = 99
	End Enum
	
	''' <summary>
	''' These values are passed to the library as data indices, and UserKey is 9, not 6, so new
	''' members need explicit values.
	''' </summary>
	Enum eUserData
		UserName = 0
		UserCompany = 1
		UserAddress = 2
		UserPostalcode = 3
		UserCity = 4
		UserOtherInfo = 5
		UserKey = 9
	End Enum
	
	
	Declare Function sevLock_Init Lib "sevLock.dll" Alias "Init" (ByRef sUserName As String, ByRef sOrganization As String, ByRef sLicenseKey As String) As Integer
	Declare Function sevLock_VerifyDLL Lib "sevLock.dll" Alias "VerifyDLL" () As String
	Declare Function sevLock_StartUp Lib "sevLock.dll" Alias "StartUp" (ByRef sAppID As String) As Integer
	Declare Function sevLock_AppID Lib "sevLock.dll" Alias "AppID" () As String
	Declare Function sevLock_InstallDate Lib "sevLock.dll" Alias "InstallDate" () As String
	Declare Function sevLock_StartedCount Lib "sevLock.dll" Alias "StartedCount" () As Integer
	Declare Function sevLock_DaysUsed Lib "sevLock.dll" Alias "DaysUsed" () As Integer
	Declare Function sevLock_LastRunDate Lib "sevLock.dll" Alias "LastRunDate" () As String
	Declare Function sevLock_IsRegistered Lib "sevLock.dll" Alias "IsRegistered" () As Integer
	Declare Function sevLock_HasExpired Lib "sevLock.dll" Alias "HasExpired" () As Integer
	Declare Function sevLock_SetExpired Lib "sevLock.dll" Alias "SetExpired" (ByVal nExpired As Integer) As Integer
	Declare Function sevLock_GetUserData Lib "sevLock.dll" Alias "GetUserData" (ByVal nData As eUserData) As String
	Declare Function sevLock_SetUserData Lib "sevLock.dll" Alias "SetUserData" (ByVal nData As eUserData, ByRef sData As String) As Integer
	''' <summary>
	''' The native integer is read straight into eErrorCode, so a code without a member here still
	''' arrives as its bare number.
	''' </summary>
	Declare Function sevLock_LastErrorCode Lib "sevLock.dll" Alias "LastErrorCode" () As eErrorCode
	Declare Function sevLock_Version Lib "sevLock.dll" Alias "Version" () As String
	Declare Function sevLock_CheckKey Lib "sevLock.dll" Alias "CheckKey" (ByRef sKey As String) As Integer
	Declare Function sevLock_SaveUserData Lib "sevLock.dll" Alias "SaveUserData" () As Integer
	Declare Function sevLock_ReadKeyFile Lib "sevLock.dll" Alias "ReadKeyFile" (ByRef sFile As String, ByVal bDeleteFile As Integer) As Integer
	Declare Function sevLock_WriteKeyFile Lib "sevLock.dll" Alias "WriteKeyFile" (ByRef sFile As String) As Integer
	Declare Sub sevLock_ReadUserData Lib "sevLock.dll" Alias "ReadUserData" ()
	Declare Function sevLock_RemoveData Lib "sevLock.dll" Alias "RemoveData" (ByVal nOption As Integer) As Integer
	Declare Function sevLock_ResetData Lib "sevLock.dll" Alias "ResetData" (ByVal nData As Integer, ByVal nMaxRestart As Integer) As Integer
	Declare Function sevLock_CreateNewKey Lib "sevLock.dll" Alias "CreateNewKey" (ByRef sAppID As String) As String
	Declare Function sevLock_EnumMacAddresses Lib "sevLock.dll" Alias "EnumMacAddresses" () As Integer
	Declare Function sevLock_MacAddress Lib "sevLock.dll" Alias "MacAddress" (ByVal nIndex As Integer) As String
	Declare Function sevLock_MacAdapter Lib "sevLock.dll" Alias "MacAdapter" (ByVal nIndex As Integer) As String
	''' <summary>
	''' The exported entry point is VolumeSerialNumber, and Alias maps it to this name.
	''' </summary>
	Declare Function sevLock_VolumeID Lib "sevLock.dll" Alias "VolumeSerialNumber" (ByRef sDriveLetter As String) As String
	' ++++++++++++++++++++ end of seven lock software command binding ++++++++++++++++++++
End Module
