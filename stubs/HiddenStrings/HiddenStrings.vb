' Stands in for the runtime behind the program's hidden strings, which no part holds. It decodes nothing and returns
' no hidden text: a text call returns a marker made of its number ("#" and the number).
' A guard (e6EgGHlmH, and every other name the callers use for it, which all forward here as they are) answers, for
' its number, the value with which the code behind that guard runs as its call site is written. The sites go both
' ways: "If g Then Exit Sub" and an empty "If g Then" with the code under Else run their code on False; "If g Then"
' with the code in it, "If Not g Then Return", "If g = False Then Return" and "If g AndAlso ..." run it on True.
' So the numbers in RunOnTrue (and the keys in RunOnTrueKeys), read site by site from the program's own calls, answer
' True, all others False.
' The licence guard 10564 (Initial.ReadKeyLock) answers False, so the licence check runs; no number answers a value
' that skips or passes a licence, key-lock, trial or expiry check. What a hidden string stops stays stopped.
Namespace Global.ed6Ijd6V48tSg9p6EG
    Public Class enOkNhWuVuCNOPbMVj
        Public Shared Function eaFkVdCf4(ByVal n As Long) As String
            Return "#" & n
        End Function

        ' A few callers name their text by a key instead of a number; the marker is "#" and the key.
        Public Shared Function eaFkVdCf4(ByVal key As String) As String
            Return "#" & key
        End Function

        Public Shared Function enOkNhWuVuCNOPbMVj_eaFkVdCf4Placeholder(ByVal n As Integer) As String
            Return eaFkVdCf4(n)
        End Function

        Public Shared Function e6EgGHlmH(ByVal n As Integer) As Boolean
            Return RunOnTrue.Contains(n)
        End Function

        ' The guard numbers whose sites run their code when the guard is True.
        Private Shared ReadOnly RunOnTrue As New System.Collections.Generic.HashSet(Of Integer) From {
            210, 472, 480, 488, 492, 496, 540, 796, 816, 820, 824, 828, 832, 836, 840, 980, 988, 1272,
            1284, 1308, 1320, 1324, 1328, 1332, 1336, 1340, 1800, 1904, 2060, 2100, 2116, 2188, 2192,
            2196, 2248, 2256, 2284, 2288, 2572, 2580, 3028, 3060, 3064, 3068, 3096, 3108, 3444, 3468,
            3492, 3500, 3508, 4008, 4012, 4016, 4020, 4024, 4028, 4032, 4036, 4084, 4280, 5068, 5088,
            5096, 5100, 5200, 5204, 5212, 5220, 5284, 5288, 5412, 5416, 5420, 6888, 7056, 7160, 7164,
            7168, 7176, 7192, 7208, 7212, 7504, 9232, 9380, 9396, 9404, 9408, 9420, 9528, 9532, 9668,
            9672, 9680, 9692, 9696, 9732, 9848, 9852, 9864, 10056, 10060, 10064, 10072, 10076, 10080,
            10084, 10088, 10100, 10112, 10116, 10120, 10128, 10312, 10364, 10612, 10920, 11516, 11676,
            11700, 11772, 11776, 11832, 11868, 12068, 12072, 12116, 12124, 12144, 12184, 12188, 12192,
            12292, 12300, 12312, 13180, 13188, 13440, 13444, 13476, 14256, 14328, 14332, 14336, 14340,
            14372, 14376, 14424, 14436, 14440, 14444, 14456, 14460, 15032, 15036, 15060, 15064, 15072,
            15080, 15084, 15208, 15212, 15216, 15220, 15224, 16608, 17148, 17152, 17156, 17160, 17164,
            17168, 17608, 17676, 17680, 17844, 17940, 17944, 17952, 17960, 18060, 18088, 18284, 18288,
            18292, 18296, 19504, 19508, 19572, 19756, 20244, 20540, 20544, 20764, 20816, 20820, 20824,
            20828, 21056, 21060, 21072, 21076, 21080, 21084, 21088, 21092, 21096, 21432, 21444, 21448,
            21452, 21464, 102000, 177418, 102431108}

        ' A few callers name their guard by a key instead of a number: the same rule, by key. The key "" (lost at its
        ' sites) answers False.
        Public Shared Function e6EgGHlmH(ByVal key As String) As Boolean
            Return RunOnTrueKeys.Contains(key)
        End Function

        Private Shared ReadOnly RunOnTrueKeys As New System.Collections.Generic.HashSet(Of String) From {
            "8pOAumtjfrxFx3", "8pOAumtjfrxFx4", "8pOAumtjfrxFx5", "cuhFpzpqlxmafoakTxhddprmf", "#Tx.m_vb_An9ggHgVnOTS", "13400"}

        ' For the names that the program uses both for text and as a guard: the numbers up to lastGuard
        ' are the guard's, the others are text.
        Friend Shared Function TextOrGuard(ByVal n As Integer, ByVal lastGuard As Integer) As Object
            If n <= lastGuard Then Return e6EgGHlmH(n)
            Return eaFkVdCf4(n)
        End Function
    End Class
End Namespace

' The same runtime under the other names that callers use.
Namespace Global.Protection
    Public NotInheritable Class StringDecoder
        Public Shared Function Decode(ByVal n As Integer) As String
            Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(n)
        End Function

        Public Shared Function GetString(ByVal n As Integer) As String
            Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(n)
        End Function

        Public Shared Function IsBlocked(ByVal n As Integer) As Boolean
            Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(n)
        End Function

        Public Shared Function Check(ByVal n As Integer) As Boolean
            Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(n)
        End Function
    End Class

    Public NotInheritable Class StringDecryptor
        Public Shared Function Decrypt(ByVal n As Integer) As String
            Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(n)
        End Function
    End Class
End Namespace

' The same runtime's start-up call, which some constructors make first: there is nothing to start here.
Namespace Global.ecQJwsUZIQTTg1A7F7
    Public NotInheritable Class etcbovkHPmq2sdZ0tM
        Public Shared Sub aywu()
        End Sub
    End Class
End Namespace
