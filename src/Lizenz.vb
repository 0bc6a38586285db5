Option Strict Off
Option Explicit On

Partial Module Lizenz
	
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
		ErrorCode_Noerror = 0
		ErrorCode_SystemDateChanged = 7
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
		UserExtension = 6
		UserDate = 7
	End Enum
	
	
	' Die Funktionen der Schutz-DLL (sevLock.dll) stehen in stubs/sevLock.vb.
	' ++++++++++++++++++++ end of seven lock software command binding ++++++++++++++++++++
End Module
