' Shared names of the KICC VCAT card-terminal (VAN) printing used by C카드단말기 (Cardtr.vb,
' C카드단말기.Print, the FirstData request builders and modNetwork_Inc). Texts whose values are hidden
' (slip captions, print tokens, setting keys and their defaults) come from the hidden-string runtime;
' nothing here decodes anything or stands in for a terminal reply.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Namespace card.KiccVCAT

    Public Module VCATGlobals

        ' Standard control characters of the terminal messages.
        Public ReadOnly eSTX As String = ChrW(&H2)
        Public ReadOnly enETX As String = ChrW(&H3)

        ''' <summary>
        ''' Field separator of the FirstData request/confirm strings (FS), as text and as the code
        ''' that goes through Hex; GUBUN_Perror is the error-status text of the confirm string.
        ''' </summary>
        Public ReadOnly GUBUN_schar As String = ChrW(&H1C)
        Public Const GUBUN_Pchar As Integer = &H1C
        Public ReadOnly GUBUN_Perror As String = HiddenRuntime.eaFkVdCf4("GUBUN_Perror")

        ''' <summary>
        ''' Work kinds (C카드단말기.InWorkKind) whose slip carries the cash/card subtotal block; the
        ''' card-detail slip tests the same kinds as 3 and 22.
        ''' </summary>
        Public Enum wkd As Integer
            nWL = 3
            xSK_ = 22
        End Enum

        ''' <summary>
        ''' Settings of the current run; RUN_CARDCODE holds the card code the terminal returned,
        ''' empty until a payment sets it.
        ''' </summary>
        Public NotInheritable Class FCONFIG
            Public Shared RUN_CARDCODE As String = ""
        End Class

        ' Print tokens of the slip lines: line start/end, spacing, rule character, placeholder and
        ' the installment marks that the KReqPrint path strips.
        Public ReadOnly SP1 As String = HiddenRuntime.eaFkVdCf4("SP1")
        Public ReadOnly SP3 As String = HiddenRuntime.eaFkVdCf4("SP3")
        Public ReadOnly mAA As String = HiddenRuntime.eaFkVdCf4("mAA")
        Public ReadOnly mAP As String = HiddenRuntime.eaFkVdCf4("mAP")
        Public ReadOnly AA30 As String = HiddenRuntime.eaFkVdCf4("AA30")
        Public ReadOnly AA38 As String = HiddenRuntime.eaFkVdCf4("AA38")
        Public ReadOnly HALBUZI As String = HiddenRuntime.eaFkVdCf4("HALBUZI")
        Public ReadOnly HALBUZI2 As String = HiddenRuntime.eaFkVdCf4("HALBUZI2")

        ' Supplier captions (passed through VatUtil.sv공급자대체) and the name marks that suppress the
        ' customer line.
        Public ReadOnly 캡션공급자 As String = HiddenRuntime.eaFkVdCf4("캡션공급자")
        Public ReadOnly 캡션사업자 As String = HiddenRuntime.eaFkVdCf4("캡션사업자")
        Public ReadOnly 캡션사업자2 As String = HiddenRuntime.eaFkVdCf4("캡션사업자2")
        Public ReadOnly 캡션대표자 As String = HiddenRuntime.eaFkVdCf4("캡션대표자")
        Public ReadOnly 캡션주소 As String = HiddenRuntime.eaFkVdCf4("캡션주소")
        Public ReadOnly FIELD_SANGHO As String = HiddenRuntime.eaFkVdCf4("FIELD_SANGHO")
        Public ReadOnly FIELD_JUMIN As String = HiddenRuntime.eaFkVdCf4("FIELD_JUMIN")

        ' Setting keys of the card slip and the defaults written with them (cfg숫자(key, default)).
        Public ReadOnly CARDPRT_FLAG As String = HiddenRuntime.eaFkVdCf4("CARDPRT_FLAG")
        Public ReadOnly DEFAULT_CARDPRT_FLAG As String = HiddenRuntime.eaFkVdCf4("DEFAULT_CARDPRT_FLAG")
        Public ReadOnly CD_사용금액 As String = HiddenRuntime.eaFkVdCf4("CD_사용금액")
        Public ReadOnly DEFAULT_CD_사용금액 As String = HiddenRuntime.eaFkVdCf4("DEFAULT_CD_사용금액")
        Public ReadOnly ONLYBARCODEPRT As String = HiddenRuntime.eaFkVdCf4("ONLYBARCODEPRT")
        Public ReadOnly DEFAULT_ONLYBARCODEPRT As String = HiddenRuntime.eaFkVdCf4("DEFAULT_ONLYBARCODEPRT")
        Public ReadOnly CARDPRT_NOT_POINT_SUNAP As String = HiddenRuntime.eaFkVdCf4("CARDPRT_NOT_POINT_SUNAP")
        Public ReadOnly DEFAULT_CARDPRT_NOT_POINT_SUNAP As String = HiddenRuntime.eaFkVdCf4("DEFAULT_CARDPRT_NOT_POINT_SUNAP")
        Public ReadOnly CARDPRT_BACK_FLAG As String = HiddenRuntime.eaFkVdCf4("CARDPRT_BACK_FLAG")
        Public ReadOnly DEFAULT_CARDPRT_BACK_FLAG As String = HiddenRuntime.eaFkVdCf4("DEFAULT_CARDPRT_BACK_FLAG")
        Public ReadOnly CARD_단말기_자동종료 As String = HiddenRuntime.eaFkVdCf4("CARD_단말기_자동종료")
        Public ReadOnly DEFAULT_CARD_단말기_자동종료 As String = HiddenRuntime.eaFkVdCf4("DEFAULT_CARD_단말기_자동종료")
        Public ReadOnly CARD_MM_1 As String = HiddenRuntime.eaFkVdCf4("CARD_MM_1")
        Public ReadOnly DEFAULT_CARD_MM_1 As String = HiddenRuntime.eaFkVdCf4("DEFAULT_CARD_MM_1")
        Public ReadOnly CARD_PRINT_FILE_PATH As String = HiddenRuntime.eaFkVdCf4("CARD_PRINT_FILE_PATH")
        Public ReadOnly CARD_RES_COMP As String = HiddenRuntime.eaFkVdCf4("CARD_RES_COMP")

    End Module

End Namespace
