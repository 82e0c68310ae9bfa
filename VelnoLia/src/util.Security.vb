Partial Module util
    ''' <summary>
    ''' Development switch read by F다중주소만들기; off in a release build.
    ''' </summary>
    Private Const 테스트 As Boolean = False
End Module

Partial Module util_Farpoint
    ''' <summary>
    ''' True only when these sources are built into the web service, which has no grid to dress;
    ''' this program is the Windows build, so the FarPoint presets and tips are made.
    ''' </summary>
    Friend Const TrWebBuildTag As Boolean = False
End Module

Partial Module util
    ''' <summary>
    ''' The password check the desk screens run before a change: the user's password is asked and
    ''' compared with the stored one (MainUt.F패스워드검사, three tries). False leaves the screen as is.
    ''' </summary>
    Public Function CheckPassword3() As Boolean
        Return MainUt.F패스워드검사()
    End Function

    ''' <summary>
    ''' Whether mouse button n (1 left, 2 right, 4 middle, as in VB6) is held down now.
    ''' </summary>
    Public Function BTNDOWN(ByVal n As Integer) As Boolean
        Dim b As System.Windows.Forms.MouseButtons
        Select Case n
            Case 1 : b = System.Windows.Forms.MouseButtons.Left
            Case 2 : b = System.Windows.Forms.MouseButtons.Right
            Case 4 : b = System.Windows.Forms.MouseButtons.Middle
            Case Else : Return False
        End Select
        Return (System.Windows.Forms.Control.MouseButtons And b) = b
    End Function

    ' The licence/registration gates below have nothing here to grant them (no key, no registration,
    ' no trial granted), so each answers the way its callers take as a refusal.

    ''' <summary>Licensed-program security check; True only for a registered key.</summary>
    Public Function PRG_SECURE(ByVal cKey As String, ByVal is표시 As Boolean) As Boolean
        Return False
    End Function

    ''' <summary>Firm registration check; True (the caller stops) while the firm is not registered.</summary>
    Public Function CheckFirmInfo() As Boolean
        Return True
    End Function

    ''' <summary>DRM registration; False (the caller stops) while no DRM registration is present.</summary>
    Public Function gfn_RegDRM() As Boolean
        Return False
    End Function

    ''' <summary>Expiry gate with the program's own notice text; True (the caller stops) when not granted.</summary>
    Public Function drVb(ByVal c안내 As String) As Boolean
        Return True
    End Function

    ''' <summary>Edition switches.</summary>
    Public NotInheritable Class enterprise
        ''' <summary>Free-edition print lock: set, so the dedicated-printer output is refused.</summary>
        Public Shared ReadOnly free_print_GG As Boolean = True
    End Class
End Module

Partial Module util
    ''' <summary>Calculation modes TRA takes as its last argument; the values are hidden.</summary>
    Public NotInheritable Class enCalc
        Public Shared ReadOnly added As Integer = CInt(Val(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("enCalc.added")))
    End Class
End Module

Partial Module util
    ''' <summary>Settings names the grid helper (fp유틸) reads, and its chart switch.</summary>
    Public NotInheritable Class 환경
        ' Key names whose text is hidden.
        Public Shared ReadOnly B_숫자소트가능 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("환경.B_숫자소트가능")
        Public Shared ReadOnly B_폭초과시풍선도움말 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("환경.B_폭초과시풍선도움말")
        Public Shared ReadOnly B_음수적색표시 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("환경.B_음수적색표시")
        ''' <summary>Guard of fp유틸.fp정의 and F항목변경값불러오기 (they exit when it is off): on, so every grid gets its columns.</summary>
        Public Shared ReadOnly 이원차트 As Boolean = True
    End Class
End Module

Partial Module util
    ''' <summary>Whether this PC is the master (server) system; nothing marks it as one in this build.</summary>
    Public Function IsMasterSystem() As Boolean
        Return False
    End Function
End Module
