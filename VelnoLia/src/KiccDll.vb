Module KiccDLL
    Dim vk As Boolean = False
    ''' <summary>
    ''' Public, so any code can read or set it. It starts False, and nothing in this module changes
    ''' it.
    ''' </summary>
    Public is연결상태2015 As Boolean = False

    ''' <summary>
    ''' The Declare has no Ansi or Unicode modifier, so its strings are marshalled as ANSI. The
    ''' Byte() parameters such as pErrMsg are buffers the caller allocates and the native side
    ''' fills, so they must be created large enough before the call. Windows looks up KiccPos.dll by
    ''' its normal search order on the first call, so a missing file shows up then as a
    ''' DllNotFoundException rather than at startup.
    ''' </summary>
    Public Declare Function KLoad Lib "KiccPos.dll" (ByVal pPort As Integer, ByVal pBaud As Integer, ByVal pErrMsg As Byte()) As Integer
    Public Declare Sub KUnLoad Lib "KiccPos.dll" ()
    Public Declare Function KReqReset Lib "KiccPos.dll" () As Integer

    ''' <summary>
    ''' KReqSign and KReqSignA take identical parameters. Amount is a 32-bit Integer, so no amount
    ''' above 2,147,483,647 can be passed.
    ''' </summary>
    Public Declare Function KReqSign Lib "KiccPos.dll" (ByVal TID As String, ByVal Amount As Integer, ByVal pX As Integer, ByVal pY As Integer, ByVal TopMsg As String, ByVal CurrCD As String, ByVal DispMsg As String, ByVal ErrMsg As Byte()) As Integer
    Public Declare Function KReqSignA Lib "KiccPos.dll" (ByVal TID As String, ByVal Amount As Integer, ByVal pX As Integer, ByVal pY As Integer, ByVal TopMsg As String, ByVal CurrCD As String, ByVal DispMsg As String, ByVal ErrMsg As Byte()) As Integer

    Public Declare Function KSaveToBmp Lib "KiccPos.dll" (ByVal FName As String, ByVal BmpType As Integer, ByVal ErrMsg As Byte()) As Integer
    Public Declare Function KReqCmd Lib "KiccPos.dll" (ByVal CMD As Integer, ByVal GCD As Integer, ByVal JCD As Integer, ByVal SendData As String, ByVal ErrMsg As Byte()) As Integer
    Public Declare Function KWaitCmd Lib "KiccPos.dll" (ByVal CMD As Integer, ByVal RcvData As Byte(), ByVal WaitTime As Integer, ByVal WaitType As Integer, ByVal DispMsg As String, ByVal ErrMsg As Byte()) As Integer
    Public Declare Function KDownShopInfo Lib "KiccPos.dll" (ByVal Busino As String, ByVal Areano As String, ByVal TID As String, ByVal AgentCd As String, ByVal Telno As String, ByVal WaitType As Integer, ByVal ErrMsg As Byte(), ByVal KiccIP As String, ByVal KiccPort As Integer) As Integer
    Public Declare Function KGetSign Lib "KiccPos.dll" (ByVal Sign As Byte()) As Integer
    Public Declare Function KGetEmv Lib "KiccPos.dll" (ByVal Emv As Byte()) As Integer
    ''' <summary>
    ''' ReqMsgLen is passed separately and is not derived from ReqMsg here, so the caller supplies
    ''' both. The reply lands in the caller-allocated ResMsg and ErrMsg buffers.
    ''' </summary>
    Public Declare Function KApproval Lib "KiccPos.dll" (ByVal ReqType As Integer, ByVal ReqMsg As String, ByVal ReqMsgLen As Integer, ByVal Sign As String, ByVal Emv As String, ByVal ResType As Integer, ByVal ResMsg As Byte(), ByVal ErrMsg As Byte(), ByVal KiccIP As String, ByVal KiccPort As Integer, ByVal Secure As Integer, ByVal RID As String, ByVal trno As String) As Integer
    Public Declare Function KGetTRNO Lib "KiccPos.dll" (ByVal RID As String, ByVal trno As Byte()) As Integer
    Public Declare Function KRollBackA Lib "KiccPos.dll" (ByVal ErrMsg As Byte(), ByVal KiccIP As String, ByVal KiccPort As Integer, ByVal Secure As Integer, ByVal RID As String, ByVal trno As String) As Integer
    Public Declare Function KGetCardNo Lib "KiccPos.dll" (ByVal RCARD As Byte()) As Integer
    Public Declare Function KGetCashNo Lib "KiccPos.dll" (ByVal RCASH As Byte()) As Integer

    ''' <summary>
    ''' CMD, GCD, JCD and RCD are ByRef, so the native call writes their values back into the
    ''' caller's variables. RData and RHexData are buffers it fills.
    ''' </summary>
    Public Declare Function KGetEvent Lib "KiccPos.dll" (ByRef CMD As Integer, ByRef GCD As Integer, ByRef JCD As Integer, ByRef RCD As Integer, ByVal RData As Byte(), ByVal RHexData As Byte()) As Integer
    Public Declare Function KReqPrint Lib "KiccPos.dll" (ByVal PrintData As String, ByVal ImgFlag As String, ByVal ImgName As String, ByVal BmpFile As String, ByVal ErrMsg As Byte()) As Integer



#Region "ComboPad DLL선언 부분"

    ''' <summary>
    ''' Pad functions load from a separate library, KiccPad.DLL, which is resolved independently of
    ''' KiccPos.dll on its own first call.
    ''' </summary>
    Public Declare Function epConnect Lib "KiccPad.DLL" (ByVal pPort As Integer, ByVal pBaud As Integer) As Integer
    Public Declare Sub epDisConnect Lib "KiccPad.DLL" ()
    Public Declare Function epSaveToBmp Lib "KiccPad.DLL" (ByVal pFileName As String) As Integer
    Public Declare Function epSaveToCatBmp Lib "KiccPad.DLL" (ByVal pFileName As String) As Integer
    Public Declare Function epSendDSC Lib "KiccPad.DLL" () As Integer
    Public Declare Function epConfirmDSC Lib "KiccPad.DLL" () As Integer
    Public Declare Function epGetAnsData Lib "KiccPad.DLL" (ByVal pAnsData As String) As Integer
    Public Declare Function epGetSeed Lib "KiccPad.DLL" (ByVal pSeed As String) As Integer
    Public Declare Function epGetSignData Lib "KiccPad.DLL" (ByVal pSignData As String) As Integer
    Public Declare Function epGetSignHexData Lib "KiccPad.DLL" (ByVal pSignHexData As String) As Integer
    Public Declare Function epGetCatSeqNo Lib "KiccPad.DLL" (ByVal pCatSeqNo As String) As Integer
    Public Declare Function epGetTID Lib "KiccPad.DLL" (ByVal pTID As String) As Integer
    Public Declare Function epGetCardNo Lib "KiccPad.DLL" (ByVal pCardNo As String) As Integer
    Public Declare Function epGetCashNo Lib "KiccPad.DLL" (ByVal pCashNo As String) As Integer

    Public Declare Function epSetAmount Lib "KiccPad.DLL" (ByVal pAmount As Integer) As Integer
    Public Declare Function epSetReqData Lib "KiccPad.DLL" (ByVal pReqData As String) As Integer
    Public Declare Function epSetSeed Lib "KiccPad.DLL" (ByVal pSeed As String) As Integer
    Public Declare Function epSetSignHexData Lib "KiccPad.DLL" (ByVal pSignHexData As String) As Integer
    ''' <summary>
    ''' SignDataLen is a Short, so the largest length that can be passed is 32,767.
    ''' </summary>
    Public Declare Function epSetSignData Lib "KiccPad.DLL" (ByVal pSignData As String, ByVal SignDataLen As Short) As Integer
    Public Declare Function epSetKiccIp Lib "KiccPad.DLL" (ByVal pKiccIp As String) As Integer
    Public Declare Function epSetKiccPort Lib "KiccPad.DLL" (ByVal pKiccPort As String) As Integer
    Public Declare Function epSetCommType Lib "KiccPad.DLL" (ByVal pCommType As Integer) As Integer


    Public Declare Sub epReqInit Lib "KiccPad.DLL" ()
    Public Declare Sub epReqClear Lib "KiccPad.DLL" ()
    Public Declare Function epReqReset Lib "KiccPad.DLL" () As Integer
    ''' <summary>
    ''' px and py are Short here, unlike the Integer pX and pY taken by KReqSign.
    ''' </summary>
    Public Declare Function epReqSign Lib "KiccPad.DLL" (ByVal px As Short, ByVal py As Short, ByVal pTopMsg As String) As Integer
    Public Declare Function epReqReSign Lib "KiccPad.DLL" () As Integer
    Public Declare Function epReqJBPass Lib "KiccPad.DLL" (ByVal pPass As String) As Integer
    Public Declare Function epReqJSPass Lib "KiccPad.DLL" (ByVal pPass As String) As Integer
    Public Declare Function epReqCash Lib "KiccPad.DLL" (ByVal pCash As String) As Integer
    Public Declare Function epReqDisplay Lib "KiccPad.DLL" (ByVal pDispMsg As String) As Integer
    Public Declare Function epReqWriteTPK Lib "KiccPad.DLL" (ByVal pTPK As String) As Integer
    Public Declare Function epReqVAK Lib "KiccPad.DLL" (ByVal pVAK As String) As Integer
    Public Declare Function epReqCmd Lib "KiccPad.DLL" (ByVal CMD As Integer, ByVal sData As String, ByVal sLen As Integer) As Integer
    Public Declare Function epReqPrint Lib "KiccPad.DLL" (ByVal PrintData As String, ByVal DataLen As Integer, ByVal Flag As String, ByVal BmpName As String, ByVal BmpFile As String) As Integer

    Public Declare Function epWaitCmd Lib "KiccPad.DLL" (ByVal DispMsg As String, ByVal CMD As Integer, ByVal rData As String) As Integer
    Public Declare Function epWaitCmdT Lib "KiccPad.DLL" (ByVal rData As String, ByVal iTime As Integer) As Integer
    ''' <summary>
    ''' These key setters are Subs, so they return no status that could be checked.
    ''' </summary>
    Public Declare Sub epSetOkKey Lib "KiccPad.DLL" (ByVal Key As Integer)
    Public Declare Sub epSetSignKey Lib "KiccPad.DLL" (ByVal Key As Integer)
    Public Declare Sub epSetCancelKey Lib "KiccPad.DLL" (ByVal Key As Integer)
#End Region

    ''' <summary>
    ''' Fetches the driver files for the configured terminal model, passing each file name together
    ''' with its expected byte size to MainUt.F유틸다운로드.
    ''' </summary>
    Public Sub 카드단말기Dll다운로드()

        ' Permission 210 gates everything. Without it the method returns quietly, with no download
        ' and no error.
        If 권한.자격확인(210) Then
            ' The numeric setting picks the model. Values other than 1 to 4 match no Case, and
            ' there is no Case Else, so nothing is downloaded.
            Select Case cfg숫자(설정_카드단말기, 설정_카드단말기_명령어, "")

                Case 1 '지아이
                    ' msr.dll is requested with the same size, 1563136, by both case 1 and case 2.
                    MainUt.F유틸다운로드("GICommLib.dll", 146432)
                    MainUt.F유틸다운로드("GiTrans32.exe", 57344)
                    MainUt.F유틸다운로드("msr.dll", 1563136)

                Case 2 'KICC 
                    MainUt.F유틸다운로드("KiccPad.dll", 692224)
                    MainUt.F유틸다운로드("KiccPos.dll", 2635264)
                    MainUt.F유틸다운로드("KiccTrans32.exe", 57344)
                    MainUt.F유틸다운로드("msr.dll", 1563136)

                    ' Creating the FileInfo does not require the file to exist. Because of OrElse,
                    ' Length is read only when Exists is True, since reading it on a missing file
                    ' would throw FileNotFoundException. For example, a missing file is copied, a
                    ' 600000-byte file is copied because 600000 <> 692224, and a 692224-byte file
                    ' is kept.
                    Dim ss As New System.IO.FileInfo(XDIR & "\KiccPad.dll")
                    If System.IO.File.Exists(XDIR & "\KiccPad.dll") = False OrElse ss.Length <> 692224 Then
                        ' Overwrite is True, so a file of the wrong size is replaced. If
                        ' XDIR\dll\KiccPad.dll is absent, File.Copy throws, and nothing here
                        ' catches it.
                        System.IO.File.Copy(XDIR & "\dll\KiccPad.dll", XDIR & "\KiccPad.dll", True)
                    End If

                Case 3 '토스;
                    MainUt.F유틸다운로드("TossPayAX.dll", 2241024)

                Case 4
                    Dim blnt4 As Boolean
                    ' A size of 0 is passed here, unlike the fixed sizes in the other cases. blnt4
                    ' starts False, so the installer runs only if the call sets it to True.
                    MainUt.F유틸다운로드("Installer.zip", 0, blnt4)
                    ' The relative path "manual\Installer.exe" resolves against the process's
                    ' current directory, not against XDIR. "1,1,1" is passed as the single
                    ' argument string.
                    If blnt4 Then System.Diagnostics.Process.Start("manual\Installer.exe", "1,1,1")
                    '명령어 1,1,1
            End Select
        End If
    End Sub




    ' The terminal-model setting: the same section and key modNetwork_Inc.OpenDrawer reads, where
    ' 2 is KICC and 3 is 토스 as in the Cases above.
    Private Const 설정_카드단말기 As String = "단말기"
    Private Const 설정_카드단말기_명령어 As String = "사용왁단말기종류"

    ' Permission 210 of 카드단말기Dll다운로드 is a hidden guard, asked of the runtime like the other
    ' permission checks (HiddenStrings.Names).
    Private NotInheritable Class 권한
        Public Shared Function 자격확인(ByVal n As Integer) As Boolean
            Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(n)
        End Function
    End Class

End Module
