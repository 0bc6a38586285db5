''' <summary>
''' Serializes a string to bytes, protects them with Windows DPAPI under machine scope and writes
''' them to a file, and DecryptData reverses those steps; clsXORCrypt separately scrambles text with
''' XOR against a repeated key.
''' </summary>
Public Class Class_Verschluesseln

  Public Sub EncryptData(ByVal sData As String, ByVal sFile As String)

    Dim bData() As Byte
    Dim bEncrypt() As Byte

    Dim oMemoryStream As New System.IO.MemoryStream
    Dim oStreamWriter As New System.IO.StreamWriter(oMemoryStream)
    oStreamWriter.Write(sData)
    ' Closing flushes the writer's buffer into the memory stream, which ToArray can still read
    ' afterwards.
    oStreamWriter.Close()
    oStreamWriter = Nothing
    bData = oMemoryStream.ToArray()
    ' Machine scope without extra entropy lets any process on this machine unprotect the file.
    bEncrypt = System.Security.Cryptography.ProtectedData.Protect(bData, Nothing, System.Security.Cryptography.DataProtectionScope.LocalMachine)
    ' False overwrites any existing file.
    My.Computer.FileSystem.WriteAllBytes(sFile, bEncrypt, False)

  End Sub


  Public Function DecryptData(ByVal sFile As String) As String

    Dim bData() As Byte
    bData = My.Computer.FileSystem.ReadAllBytes(sFile)
    bData = System.Security.Cryptography.ProtectedData.Unprotect(bData, Nothing, System.Security.Cryptography.DataProtectionScope.LocalMachine)
    Dim oMemoryStream As New System.IO.MemoryStream(bData)
    Dim oStreamReader As New System.IO.StreamReader(oMemoryStream)

    Return oStreamReader.ReadToEnd

  End Function

End Class
Public Class clsXORCrypt
  ''''''''''''''''''''''''''' XOR encryption

  ' Password used for encryption purposes
  Private mKey As String = ""
  Public WriteOnly Property Key() As String
    Set(ByVal Value As String)
      mKey = Value
    End Set
  End Property

  ' Encrypt a given string with the given key
  Public Function Crypt(ByVal Text As String) As String
    Dim Res As String = ""
    Dim KeyPasswd As String = ""
    Dim L As Integer
    Dim LKey As Integer
    Dim i As Integer
    Dim c() As Char
    Dim keypw() As Char
    Dim highIdx As Integer

    L = Len(Text)
    LKey = Len(mKey)
    If L = 0 OrElse LKey = 0 Then 'No need to encrypt pass or password empty
      Return Text
    End If
    ' The key is repeated until it covers the text: key "ab" and 5 characters give "ababab".
    While (Len(KeyPasswd) < L)
      KeyPasswd = (KeyPasswd & mKey)
    End While
    c = Text.ToCharArray
    keypw = KeyPasswd.ToCharArray
    For i = 0 To c.GetUpperBound(0)
      ' XOR is its own inverse, so calling Crypt again with the same key restores the text.
      Res = (Res & Chr(Asc(c(i)) Xor Asc(keypw(i))))
    Next
    Return Res
  End Function
End Class
