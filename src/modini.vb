' Wraps Windows API calls that read and write INI entries, get the logged-on user name and pause
' the thread, plus helpers for the program folder, file existence and array emptiness. The INI and
' user-name calls fill fixed-size string buffers that are trimmed to the length the API reports.
' The user name is fetched once and then cached.
Option Strict Off
Option Explicit On
Module modINI
    Public strINIFile As String
    Public gblPath As String

    Private Declare Function GetUserName Lib "advapi32.dll" Alias "GetUserNameA" (ByVal lpbuffer As String, ByRef nSize As Integer) As Integer

    Private Declare Function GetIniInfo Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal AppName As String, ByVal KeyName As String, ByVal KeyDefault As String, ByVal Returnstring As String, ByVal NumBytes As Short, ByVal FileName As String) As Short
    'INI/registry access functions

    Private Declare Function WriteIniInfo Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    Public Declare Sub Sleep Lib "kernel32" Alias "Sleep" (ByVal dwMilliseconds As Integer)

    Public Function GetIniVal(ByRef strAppName As String, ByRef strKeyName As String, ByRef strDefault As String, ByRef strIniFileName As String) As String

        Dim strReturn As String
        Dim intCount As Integer
        Dim intSize As Short

        ' Values longer than this 128-character buffer come back cut short. The API returns the
        ' count of characters copied, for example 3 for "abc", and Mid uses it to drop the
        ' padding. A missing key yields the default.
        strReturn = Space(128) 'allocate return space
        intCount = Len(strReturn) 'size of string
        intSize = GetIniInfo(strAppName, strKeyName, strDefault, strReturn, intCount, strIniFileName)
        If intSize = 0 Then
            GetIniVal = ""
        Else
            GetIniVal = Mid(strReturn, 1, intSize)
        End If

    End Function

    Public Function SetIniVal(ByRef strAppName As String, ByRef strKeyName As String, ByRef strData As String, ByRef strIniFileName As String) As Boolean

        Dim intSize As Short

        intSize = WriteIniInfo(strAppName, strKeyName, strData, strIniFileName)
        ' Any nonzero return from the API counts as success.
        SetIniVal = CBool(intSize)

    End Function

    Private mCurrentUser As Object

    Public Function Getuser() As String
        'get current user name - return to mCurrentuser
        Dim mRet As String = ""
        Dim mLen As Integer
        Dim mRet2 As String = ""

        ' The field starts as Nothing, which compares equal to "" here, so only the first call
        ' queries Windows.
        If mCurrentUser = "" Then

            'allocate space for name string
            mRet = Space(255)

            'get name size
            mLen = Len(mRet)

            'execute function through API call
            GetUserName(mRet, mLen)

            'store return values (name length and name itself)
            If mLen > 0 Then
                ' The API sets mLen to the name length plus its terminating null, which Replace
                ' removes.
                mRet2 = Left(mRet, mLen)
            Else
                mRet2 = Nothing
            End If

            mCurrentUser = Replace(mRet2, Chr(0), "")
        End If

        Return mCurrentUser

    End Function

    Public Function AppPath() As String
        If Right(My.Application.Info.DirectoryPath, 1) = "\" Then
            Return My.Application.Info.DirectoryPath
        Else
            Return My.Application.Info.DirectoryPath & "\"
        End If

    End Function

    Public Function fileExists(ByRef sFileName As String) As Boolean
        fileExists = False
        ' Dir returns an empty string when nothing matches, so any nonzero length counts as found.
        If Len(Dir(sFileName)) Then fileExists = True

    End Function

    Public Function isArrayEmpty(ByRef arr As Object) As Boolean
        Dim z As Integer
        On Error Resume Next
        isArrayEmpty = True 'presume that the array is not initialed
        ' UBound raises an error for Nothing or a non-array, leaving True. An array with no
        ' elements gives -1 without error, so it returns False.
        z = UBound(arr)
        If Err.Number > 0 Then Exit Function
        isArrayEmpty = False 'if an error was not thrown then the array HAS items
    End Function

End Module
