' Verifies at startup that the licence library answers a challenge correctly, belongs to this
' program, is bound to a network adapter of this computer, and that two encrypted registry markers
' are intact. UserCheckRight drives the whole check. It picks a random challenge with RollDice and
' matches adapter data in GetUsrCode. It reads the markers with CheckRegS1 and CheckRegS2, and
' creates them with MakeRegS2 and MakeRegS1 only when both are absent. RUser is replaced on each
' call and stays available to other code afterwards. Each failure shows a message in English or
' Japanese, chosen by English, and returns False.
Imports System.Management
Imports System.Security.Cryptography
Imports Microsoft.Win32


Module UserRightCheck
    Public RUser As Kadomen_UserMath.RightUser


    Private StrValue As String
    Private UserName As String
    Private MachineName As String

    ''' <summary>
    ''' Index 0 is never set. RollDice(10) yields 1 to 10, so only indices 1 to 10 are used, each
    ''' request paired with the reply at the same index.
    ''' </summary>
    Private Request(10) As String
    Private Reply(10) As String

    Public Function UserCheckRight() As Boolean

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


        RUser = New Kadomen_UserMath.RightUser

        Try

            Dim Qnum As Integer
            ' For example, a random byte of 237 gives 237 Mod 10 = 7, plus 1, so Qnum is 8 and
            ' Request(8) is checked against Reply(8).
            Qnum = RollDice(10)

            ' Any answer other than the paired reply rejects the library before anything else is
            ' read from it.
            If Reply(Qnum) <> RUser.Ask(Request(Qnum)) Then
                If English = True Then
                    MsgBox("Kadomen_UserMath.dll is broken.")
                Else
                    MsgBox("正常なKadomen_UserMath.dllファイルがありません。")
                End If

                Return False
            End If


            If RUser.PrName("プログラム名") <> "角面取り" Then

                If English = True Then
                    MsgBox("Kadomen_UserMath.dll is for defferent program.")
                Else
                    MsgBox("角面取り用のKadomen_UserMath.dllファイルではありません。")
                End If
                Return False

            End If


            ' Kept in module fields so they outlive this call.
            UserName = RUser.CustomerName
            MachineName = RUser.MachineName


            Dim UserCode1 As String = "UserCode1"
            Dim UserCode2 As String = "UserCode2"
            ' The two locals start as their own names and are handed to RUser.User. GetUsrCode
            ' then tests them against this computer's adapters.
            RUser.User("あなたは誰", UserCode1, UserCode2)

            If Not GetUsrCode(UserCode1, UserCode2) Then
                If English = True Then
                    MsgBox("This License is not for this Computer.")
                Else
                    MsgBox("このパソコンのライセンスではありません。")
                End If
                Return False
            End If

            '　ここでライセンスを確認する

            Dim Vbt As Boolean
            Dim Vst As Boolean

            CheckRegS1(Vbt, Vst)

            Dim Wbt As Boolean
            Dim Wst As Boolean

            CheckRegS2(Wbt, Wst)

            ' This branch runs only when neither marker exists, as on a first run. If only one
            ' exists, nothing is recreated.
            If Not Vbt And Not Wbt Then

                ' S2 is written before S1. If S2 succeeds and S1 fails, the S2 marker stays
                ' behind. A later run then finds one marker and skips this branch.
                If Not MakeRegS2() Then

                    If English = True Then
                        MsgBox("Can't write in Registory S2.")
                    Else
                        MsgBox("レジストリＳ２に書き込めません。")
                    End If

                    Return False

                End If

                If Not MakeRegS1() Then

                    If English = True Then
                        MsgBox("Can't write in Registory S1.")
                    Else
                        MsgBox("レジストリＳ１に書き込めません。")
                    End If

                    Return False

                End If

                ' The flags are refreshed so that the test below judges the markers just written.
                CheckRegS1(Vbt, Vst)
                CheckRegS2(Wbt, Wst)

            End If

            ' And binds tighter than Or, so this reads (Vbt And Not Vst) Or (Wbt And Not Wst). A
            ' marker that exists but does not decrypt to the expected text fails the check. For
            ' example, Vbt=True with Vst=False returns False whatever the S2 flags are.
            If Vbt And Not Vst Or Wbt And Not Wst Then

                If English = True Then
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
    ''' Returns a value from 1 to NumSides. It takes one cryptographic random byte (0 to 255),
    ''' reduces it Mod NumSides, and adds 1.
    ''' </summary>
    Public Function RollDice(ByVal NumSides As Integer) As Integer

        ' Create an unsigned byte array to receive the key values
        Dim Rand(0) As Byte

        ' Create a new instance of the RNGCryptoServiceProvider.
        Dim Gen As New RNGCryptoServiceProvider()

        ' Fill the array with cryptographically secure random key values.
        Gen.GetBytes(Rand)

        ' Return a random number between 1 and the number of sides specified
        Return ((Convert.ToInt32(Rand(0)) Mod NumSides) + 1)

    End Function

    ''' <summary>
    ''' Walks every network interface and returns True at the first one whose type name equals
    ''' Ucode1 and whose physical address equals Ucode2. PhysicalAddress.ToString gives hex digits
    ''' without separators. It returns False when no interface matches or none exist.
    ''' </summary>
    Public Function GetUsrCode(ByVal Ucode1 As String, ByVal Ucode2 As String)

        Dim computerProperties As System.Net.NetworkInformation.IPGlobalProperties = System.Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties()

        Dim thisNetwork As System.Net.NetworkInformation.NetworkInterface

        Dim nics As System.Net.NetworkInformation.NetworkInterface() = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()


        For Each thisNetwork In nics

            thisNetwork.GetIPProperties()

            If Ucode1 = thisNetwork.NetworkInterfaceType.ToString AndAlso Ucode2 = thisNetwork.GetPhysicalAddress.ToString Then
                Return True
            End If

        Next thisNetwork

        Return False

    End Function


    ''' <summary>
    ''' Reports through R whether the S1 marker exists under the key from GetKey(2). It reports
    ''' through S whether that marker decrypts to the expected text. There is no Try here, so
    ''' exceptions reach the caller.
    ''' </summary>
    Public Sub CheckRegS1(ByRef R As Boolean, ByRef S As Boolean)

        Dim SecretKey As String = "SECRET_KEY_PLACEHOLDER"
        Dim TripleDES As New Simple3Des(SecretKey)
        Dim RKey As Microsoft.Win32.RegistryKey
        Dim StrVal As Object
        Dim Euserstr As String
        Dim UserCook As String

        ' Defaults mean "present but invalid" until the reads below prove otherwise.
        R = True
        S = False

        RKey = GetKey(2)
        RKey = OpenSKey(RKey, "Software\Mnte")

        If RKey Is Nothing Then
            R = False
            Exit Sub
        End If

        StrVal = GetRegistry(RKey, "KadoM")
        If StrVal Is Nothing Then
            R = False
            Exit Sub
        End If

        Euserstr = CType(StrVal, String)
        UserCook = TripleDES.DecryptData(Euserstr)

        ' Only an exact, case-sensitive match sets S.
        If UserCook = "KadoYes" Then
            S = True
            Exit Sub
        Else
            S = False
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Same logic as CheckRegS1, but it reads the key from GetKey(3) under a different path and
    ''' value name.
    ''' </summary>
    Public Sub CheckRegS2(ByRef R As Boolean, ByRef S As Boolean)

        Dim SecretKey As String = "SECRET_KEY_PLACEHOLDER"
        Dim TripleDES As New Simple3Des(SecretKey)
        Dim RKey As Microsoft.Win32.RegistryKey
        Dim StrVal As Object
        Dim Euserstr As String
        Dim UserCook As String

        R = True
        S = False

        RKey = GetKey(3)
        RKey = OpenSKey(RKey, "SOFTWARE\BvupOD")

        If RKey Is Nothing Then
            R = False
            Exit Sub
        End If

        StrVal = GetRegistry(RKey, "Lbepnfo")
        If StrVal Is Nothing Then
            R = False
            Exit Sub
        End If

        Euserstr = CType(StrVal, String)
        UserCook = TripleDES.DecryptData(Euserstr)

        If UserCook = "KadoYes" Then
            S = True
            Exit Sub
        Else
            S = False
            Exit Sub
        End If


    End Sub


    ''' <summary>
    ''' Creates Software\Mnte step by step under the key from GetKey(2) and stores the encrypted
    ''' marker there. This is the path and value that CheckRegS1 reads. It returns False as soon as
    ''' a key can't be created or the value can't be written.
    ''' </summary>
    Private Function MakeRegS1() As Boolean


        Dim SecretKey As String = "SECRET_KEY_PLACEHOLDER"

        Dim TripleDES As New Simple3Des(SecretKey)

        Dim RKey As Microsoft.Win32.RegistryKey
        RKey = GetKey(2)

        RKey = CreateSKey(RKey, "Software")
        If RKey Is Nothing Then Return False

        RKey = CreateSKey(RKey, "Mnte")
        If RKey Is Nothing Then Return False

        Dim EnT As String
        EnT = TripleDES.EncryptData("KadoYes")

        If SetRegistry(RKey, "KadoM", EnT) Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Mirror of MakeRegS1 for the path and value that CheckRegS2 reads, built under the key from
    ''' GetKey(3).
    ''' </summary>
    Private Function MakeRegS2() As Boolean


        Dim SecretKey As String = "SECRET_KEY_PLACEHOLDER"

        Dim TripleDES As New Simple3Des(SecretKey)

        Dim RKey As Microsoft.Win32.RegistryKey
        RKey = GetKey(3)

        RKey = CreateSKey(RKey, "SOFTWARE")
        If RKey Is Nothing Then Return False

        RKey = CreateSKey(RKey, "BvupOD")
        If RKey Is Nothing Then Return False

        Dim EnT As String
        EnT = TripleDES.EncryptData("KadoYes")

        If SetRegistry(RKey, "Lbepnfo", EnT) Then
            Return True
        Else
            Return False
        End If

    End Function


End Module
