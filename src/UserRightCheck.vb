' Decides whether the program may run by checking a licence in four stages, returning False with a
' message at the first failure. The RightUser object from the user DLL must answer one randomly
' chosen challenge from the Request/Reply table and report the expected program name. The two user
' codes it returns must match the type and physical address of a local network adapter. Two
' encrypted registry markers are then read, and if both are absent they are created (S2 before S1)
' and read again.
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports System.Net.NetworkInformation
Imports System.Management
Imports System.Windows.Forms
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Text
Imports Microsoft.VisualBasic

Module UserRightCheck
    ''' <summary>
    ''' Created fresh on each UserCheckRight call and left public after it, so other code can reach
    ''' the same RightUser instance.
    ''' </summary>
    Public RUser As NcMirror_UserMath.RightUser
    Private StrValue As String
    Private UserName As String
    Private MachineName As String

    ''' <summary>
    ''' Request(n) and Reply(n) form a challenge/answer pair for n from 1 to 10; index 0 is never
    ''' filled or read.
    ''' </summary>
    Private Request(10) As String
    Private Reply(10) As String

    Function UserCheckRight() As Boolean
        Dim FirstRegS1 As Boolean
        Dim FirstRegS2 As Boolean
        Dim RightRegS1 As Boolean
        Dim RightRegS2 As Boolean

        Request(1) = "ABCDEFG"
        Request(2) = "EGEKREL"
        Request(3) = "KFWEMFDIOPGUOPO"
        Request(4) = "468539ERE0372"
        Request(5) = "KGMFL4URJGMV"
        Request(6) = "JRTLTPFUIDEHRKF"
        Request(7) = "FLDDOERRJFBV"
        Request(8) = "SFDFKFGERUEIEO"
        Request(9) = "POUYTEEHJKBXC"
        Request(10) = "ZCCVBNKLHDSERTUY"
        Reply(1) = "183746FJFHE84"
        Reply(2) = "KJHGFDNVCU"
        Reply(3) = "RRTBT5678934"
        Reply(4) = "GHJMNFRRERE"
        Reply(5) = "HFERPTKV83KFG"
        Reply(6) = "MXBEELEUT9"
        Reply(7) = "383JKMTGF0EP"
        Reply(8) = "DFKJRTI40TRIG"
        Reply(9) = "RLJKWRFGOFD"
        Reply(10) = "49RTIFLBKSGTE335"


        RUser = New NcMirror_UserMath.RightUser

        Try
            ' RollDice(10) returns 1 to 10, so any pair can be picked and a DLL has to answer
            ' every challenge correctly to pass over repeated runs.
            Dim Ans As Integer = RollDice(10)
            If Reply(Ans) <> RUser.Ask(Request(Ans)) Then
                If English Then
                    MsgBox("NcMirror_UserMath.dll is broken.")
                Else
                    MsgBox("正常なNcMirror_UserMath.dllファイルがありません。")
                End If
                Return False
            End If
            If RUser.PrName("プログラム名") <> "ＮＣミラー" Then
                If English Then
                    MsgBox("NcMirror_UserMath.dll is for defferent program.")
                Else
                    MsgBox("ＮＣミラー用のNcMirror_UserMath.dllファイルではありません。")
                End If
                Return False
            End If
            UserName = RUser.CustomerName
            MachineName = RUser.MachineName

            Dim UCode1 = "UserCode1"
            Dim UCode2 = "UserCode2"
            ' Whatever UCode1 and UCode2 hold after this call is matched against the local network
            ' adapters.
            RUser.User("あなたは誰", UCode1, UCode2)
            If Not GetUsrCode(UCode1, UCode2) Then
                If English Then
                    MsgBox("This License is not for this Computer.")
                Else
                    MsgBox("このパソコンのライセンスではありません。")
                End If
                Return False
            End If

            CheckRegS1(FirstRegS1, RightRegS1)
            CheckRegS2(FirstRegS2, RightRegS2)

            ' Both markers missing means a first run on this machine, so both are written and then
            ' re-read so the flags below reflect what was stored.
            If FirstRegS1 = False And FirstRegS2 = False Then
                If Not MakeRegS2() Then
                    If English Then
                        MsgBox("Can't write in Registory S2.")
                    Else
                        MsgBox("レジストリＳ２に書き込めません。")
                    End If
                    Return False
                End If
                If Not MakeRegS1() Then
                    If English Then
                        MsgBox("Can't write in Registory S1.")
                    Else
                        MsgBox("レジストリＳ１に書き込めません。")
                    End If
                    Return False
                End If
                CheckRegS1(FirstRegS1, RightRegS1)
                CheckRegS2(FirstRegS2, RightRegS2)
            End If
            ' And binds tighter than Or, so this fails only when a marker exists but does not
            ' decrypt to the expected text. A missing marker alone, when the other exists, passes
            ' without being rewritten.
            If FirstRegS1 And Not RightRegS1 Or FirstRegS2 And Not RightRegS2 Then
                If English Then
                    MsgBox("License is moved out of This Computer.")
                Else
                    MsgBox("このパソコンからライセンスが外されました。")
                End If
                Return False
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Draws one cryptographic random byte (0 to 255) and maps it to 1..NumSides. For example, byte
    ''' 137 with NumSides 10 gives 137 Mod 10 + 1 = 8.
    ''' </summary>
    Public Function RollDice(ByVal NumSides As Integer) As Integer
        Dim NumBytes As Byte() = New Byte(0) {}
        Dim Rng As RNGCryptoServiceProvider = New RNGCryptoServiceProvider()

        Rng.GetBytes(NumBytes)

        Dim Result As Integer = Convert.ToInt32(NumBytes(0)) Mod NumSides + 1

        Return Result
    End Function

    ''' <summary>
    ''' Returns True at the first adapter whose type name equals Ucode1 and whose physical address
    ''' string equals Ucode2. PhysicalAddress.ToString gives the hex digits without separators. If
    ''' no adapter matches, or there are none, the result is False.
    ''' </summary>
    Public Function GetUsrCode(ByVal Ucode1 As String, ByVal Ucode2 As String)
        Dim adp As IPGlobalProperties = IPGlobalProperties.GetIPGlobalProperties()
        Dim adInfo As NetworkInterface
        For Each adInfo In NetworkInterface.GetAllNetworkInterfaces()

            adInfo.GetIPProperties()

            If Ucode1 = adInfo.NetworkInterfaceType.ToString _
                AndAlso Ucode2 = adInfo.GetPhysicalAddress().ToString Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' R reports whether the marker exists and S whether it decrypts to the expected text. R starts
    ''' True and is cleared only when the subkey or the value cannot be found, in which case S stays
    ''' False.
    ''' </summary>
    Public Sub CheckRegS1(ByRef R As Boolean, ByRef S As Boolean)
        Dim aCrypt As String = "ENCRYPTION_KEY_PLACEHOLDER"
        Dim alio As New Simple3Des(aCrypt)
        Dim SaveRegistrykey As RegistryKey
        Dim SaveRegistryValue As Object
        Dim EncryptedStrValue As String

        R = True
        S = False

        SaveRegistrykey = ModRegistry.GetKey(2)

        SaveRegistrykey = ModRegistry.OpenSKey(SaveRegistrykey, "Software\Mnte")
        If SaveRegistrykey Is Nothing Then
            R = False
            Exit Sub
        End If
        SaveRegistryValue = ModRegistry.GetRegistry(SaveRegistrykey, "NcMirr")
        If SaveRegistryValue Is Nothing Then
            R = False
            Exit Sub
        End If
        ' The registry value is assigned to a String here, so it is expected to hold the text
        ' produced by EncryptData in MakeRegS1.
        EncryptedStrValue = SaveRegistryValue
        If alio.DecryptData(EncryptedStrValue) = "NcMirrYes" Then
            S = True
        Else
            S = False
        End If
    End Sub
    ''' <summary>
    ''' Works the same way as CheckRegS1 but reads the second marker, under a different root
    ''' selected by GetKey(3), a different subkey and a different value name.
    ''' </summary>
    Public Sub CheckRegS2(ByRef R As Boolean, ByRef S As Boolean)
        Dim aCrypt As String = "ENCRYPTION_KEY_PLACEHOLDER"
        Dim alio As New Simple3Des(aCrypt)
        Dim SaveRegistrykey As RegistryKey
        Dim SaveRegistryValue As Object
        Dim EncryptedStrValue As String

        R = True
        S = False

        SaveRegistrykey = ModRegistry.GetKey(3)

        SaveRegistrykey = ModRegistry.OpenSKey(SaveRegistrykey, "SOFTWARE\BvupOD")
        If SaveRegistrykey Is Nothing Then
            R = False
            Exit Sub
        End If
        SaveRegistryValue = ModRegistry.GetRegistry(SaveRegistrykey, "OdNjssps")
        If SaveRegistryValue Is Nothing Then
            R = False
            Exit Sub
        End If
        EncryptedStrValue = SaveRegistryValue
        If alio.DecryptData(EncryptedStrValue) = "NcMirrYes" Then
            S = True
        Else
            S = False
        End If
    End Sub

    ''' <summary>
    ''' Creates or opens Software and then Mnte under the GetKey(2) root, and stores the encrypted
    ''' marker that CheckRegS1 reads back. It returns False if either key step or the write fails.
    ''' </summary>
    Private Function MakeRegS1() As Boolean
        Dim aCrypt As String = "ENCRYPTION_KEY_PLACEHOLDER"
        Dim alio As New Simple3Des(aCrypt)
        Dim SaveRegistryKey As Microsoft.Win32.RegistryKey
        Dim EncryptedStrValue As String

        SaveRegistryKey = ModRegistry.GetKey(2)

        SaveRegistryKey = ModRegistry.CreateSKey(SaveRegistryKey, "Software")
        If SaveRegistryKey Is Nothing Then
            Return False
        End If
        SaveRegistryKey = ModRegistry.CreateSKey(SaveRegistryKey, "Mnte")
        If SaveRegistryKey Is Nothing Then
            Return False
        End If
        ' It must be encrypted with the same key string that CheckRegS1 decrypts with, or the
        ' check would see a marker that exists but does not match.
        EncryptedStrValue = alio.EncryptData("NcMirrYes")
        If Not ModRegistry.SetRegistry(SaveRegistryKey, "NcMirr", EncryptedStrValue) Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Counterpart of MakeRegS1 for the second marker, writing to the exact path and value name
    ''' that CheckRegS2 reads.
    ''' </summary>
    Private Function MakeRegS2() As Boolean
        Dim aCrypt As String = "ENCRYPTION_KEY_PLACEHOLDER"
        Dim alio As New Simple3Des(aCrypt)
        Dim SaveRegistryKey As RegistryKey
        Dim EncryptedStrValue As String

        SaveRegistryKey = ModRegistry.GetKey(3)

        SaveRegistryKey = ModRegistry.CreateSKey(SaveRegistryKey, "SOFTWARE")
        If SaveRegistryKey Is Nothing Then
            Return False
        End If
        SaveRegistryKey = ModRegistry.CreateSKey(SaveRegistryKey, "BvupOD")
        If SaveRegistryKey Is Nothing Then
            Return False
        End If
        EncryptedStrValue = alio.EncryptData("NcMirrYes")
        If Not ModRegistry.SetRegistry(SaveRegistryKey, "OdNjssps", EncryptedStrValue) Then
            Return False
        End If
        Return True
    End Function
End Module
