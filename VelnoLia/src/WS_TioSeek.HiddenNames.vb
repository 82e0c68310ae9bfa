' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class WS_TioSeek
    ' Separators of the request keys.
    Private Shared ReadOnly e4 As String = HiddenRuntime.eaFkVdCf4("e4")
    ''' <summary>
    ''' g, like e4 above it, is fetched once when WS_TioSeek's shared fields initialize, by passing
    ''' the field's own name as the key to HiddenRuntime.eaFkVdCf4; every later read reuses that
    ''' stored string.
    ''' </summary>
    Private Shared ReadOnly g As String = HiddenRuntime.eaFkVdCf4("g")
    ''' <summary>
    ''' Unlike the fields, cBFS calls HiddenRuntime.eaFkVdCf4 on each use; F품목란 calls it once for
    ''' every 비고외 or 협조업체 column it prints and hands the result to util.drSPLIT as the separator.
    ''' </summary>
    Private Shared Function cBFS() As String
        Return HiddenRuntime.eaFkVdCf4("cBFS")
    End Function
    ' The picture of the unit-price texts (GF_DISP).
    Private Shared ReadOnly PIC단가 As String = HiddenRuntime.eaFkVdCf4("PIC단가")
    ' Item field names read through ItemUT.ItemReadFast.
    Private Shared ReadOnly RCV1Box당수량 As String = HiddenRuntime.eaFkVdCf4("RCV1Box당수량")
    ''' <summary>
    ''' F품목란 passes the RCV1Box당수량 and RCV1Box입수량 lookups through CDec, so the item value read under
    ''' either name must convert to a decimal or the line throws.
    ''' </summary>
    Private Shared ReadOnly RCV1Box입수량 As String = HiddenRuntime.eaFkVdCf4("RCV1Box입수량")
    Private Shared ReadOnly RCVERP거래처코드 As String = HiddenRuntime.eaFkVdCf4("RCVERP거래처코드")
    Private Shared ReadOnly RCVERP코드 As String = HiddenRuntime.eaFkVdCf4("RCVERP코드")
    ''' <summary>
    ''' F품목란 converts the value read under RCVVAT with CInt before ItemUT.VATKIND maps it to text.
    ''' </summary>
    Private Shared ReadOnly RCVVAT As String = HiddenRuntime.eaFkVdCf4("RCVVAT")
    Private Shared ReadOnly RCV단가 As String = HiddenRuntime.eaFkVdCf4("RCV단가")
    ''' <summary>
    ''' The code read under RCV대분류코드 is not printed itself: F품목란 converts it with CInt and prints
    ''' the name that ItemUT.F대분류명 returns for it.
    ''' </summary>
    Private Shared ReadOnly RCV대분류코드 As String = HiddenRuntime.eaFkVdCf4("RCV대분류코드")
    ''' <summary>
    ''' Several print columns share one key: RCV본수 feeds 단위, 단위박스 and EAA, RCV입고단가 feeds 입고단가, 금액2
    ''' and the tax group, and RCV단가 feeds 단가 and the tax group, so a change here moves them
    ''' together.
    ''' </summary>
    Private Shared ReadOnly RCV본수 As String = HiddenRuntime.eaFkVdCf4("RCV본수")
    Private Shared ReadOnly RCV브이분류명 As String = HiddenRuntime.eaFkVdCf4("RCV브이분류명")
    Private Shared ReadOnly RCV브이분류코드 As String = HiddenRuntime.eaFkVdCf4("RCV브이분류코드")
    Private Shared ReadOnly RCV소분류명 As String = HiddenRuntime.eaFkVdCf4("RCV소분류명")
    Private Shared ReadOnly RCV수량 As String = HiddenRuntime.eaFkVdCf4("RCV수량")
    Private Shared ReadOnly RCV영문품명 As String = HiddenRuntime.eaFkVdCf4("RCV영문품명")
    Private Shared ReadOnly RCV입고단가 As String = HiddenRuntime.eaFkVdCf4("RCV입고단가")
    Private Shared ReadOnly RCV재고수량 As String = HiddenRuntime.eaFkVdCf4("RCV재고수량")
    Private Shared ReadOnly RCV중분류명 As String = HiddenRuntime.eaFkVdCf4("RCV중분류명")
    Private Shared ReadOnly RCV품목명규격 As String = HiddenRuntime.eaFkVdCf4("RCV품목명규격")
    ' Column names of the slip sheet that GF_DISP reads and writes.
    Private Shared ReadOnly C_DKIND As String = HiddenRuntime.eaFkVdCf4("C_DKIND")
    ''' <summary>
    ''' Being Shared ReadOnly, every column name is set once per application domain, so each GF_DISP
    ''' call on any instance sees the same names.
    ''' </summary>
    Private Shared ReadOnly C_DLEN As String = HiddenRuntime.eaFkVdCf4("C_DLEN")
    Private Shared ReadOnly C_D한글 As String = HiddenRuntime.eaFkVdCf4("C_D한글")
    Private Shared ReadOnly C_DHAN As String = HiddenRuntime.eaFkVdCf4("C_DHAN")
    Private Shared ReadOnly C_DQTY As String = HiddenRuntime.eaFkVdCf4("C_DQTY")
    Private Shared ReadOnly C_DHQTY As String = HiddenRuntime.eaFkVdCf4("C_DHQTY")
    Private Shared ReadOnly C_DHSIZE As String = HiddenRuntime.eaFkVdCf4("C_DHSIZE")
    Private Shared ReadOnly C_DHSMALL As String = HiddenRuntime.eaFkVdCf4("C_DHSMALL")
    Private Shared ReadOnly C_DEA As String = HiddenRuntime.eaFkVdCf4("C_DEA")
    Private Shared ReadOnly C_DPR As String = HiddenRuntime.eaFkVdCf4("C_DPR")
    Private Shared ReadOnly C_DGUMA As String = HiddenRuntime.eaFkVdCf4("C_DGUMA")
    Private Shared ReadOnly C_DVAT As String = HiddenRuntime.eaFkVdCf4("C_DVAT")
    Private Shared ReadOnly C_DGUMAHSMALL As String = HiddenRuntime.eaFkVdCf4("C_DGUMAHSMALL")
    Private Shared ReadOnly C_DUNIT As String = HiddenRuntime.eaFkVdCf4("C_DUNIT")
    Private Shared ReadOnly C_DBIGO As String = HiddenRuntime.eaFkVdCf4("C_DBIGO")
    Private Shared ReadOnly C_DPNAME As String = HiddenRuntime.eaFkVdCf4("C_DPNAME")
    Private Shared ReadOnly C_DEA_NUM As String = HiddenRuntime.eaFkVdCf4("C_DEA_NUM")
    Private Shared ReadOnly C_DPR_NUM As String = HiddenRuntime.eaFkVdCf4("C_DPR_NUM")
    Private Shared ReadOnly C_DGUMA_NUM As String = HiddenRuntime.eaFkVdCf4("C_DGUMA_NUM")
    Private Shared ReadOnly C_DVAT_NUM As String = HiddenRuntime.eaFkVdCf4("C_DVAT_NUM")
    Private Shared ReadOnly C_DSUT As String = HiddenRuntime.eaFkVdCf4("C_DSUT")
    Private Shared ReadOnly C_D품명2 As String = HiddenRuntime.eaFkVdCf4("C_D품명2")
    ' Table, column and message names of the branch lists.
    Private NotInheritable Class HN
        ''' <summary>
        ''' Each key spells the full nesting path, such as HN.DK.BRID, so a name in DK and one in YY
        ''' never share a key even when their last parts match.
        ''' </summary>
        Public NotInheritable Class DK
            Public Shared ReadOnly BRID As String = HiddenRuntime.eaFkVdCf4("HN.DK.BRID")
            Public Shared ReadOnly BRNM As String = HiddenRuntime.eaFkVdCf4("HN.DK.BRNM")
            Public Shared ReadOnly DT1 As String = HiddenRuntime.eaFkVdCf4("HN.DK.DT1")
            Public Shared ReadOnly DT2 As String = HiddenRuntime.eaFkVdCf4("HN.DK.DT2")
            Public Shared ReadOnly DT3 As String = HiddenRuntime.eaFkVdCf4("HN.DK.DT3")
            Public Shared ReadOnly MSG As String = HiddenRuntime.eaFkVdCf4("HN.DK.MSG")
            Public Shared ReadOnly SPLT As String = HiddenRuntime.eaFkVdCf4("HN.DK.SPLT")
            Public Shared ReadOnly SPLT2 As String = HiddenRuntime.eaFkVdCf4("HN.DK.SPLT2")
            Public Shared ReadOnly pSTR As String = HiddenRuntime.eaFkVdCf4("HN.DK.pSTR")
            Public NotInheritable Class YY
                Public Shared ReadOnly LOAD As String = HiddenRuntime.eaFkVdCf4("HN.DK.YY.LOAD")
            End Class
        End Class
    End Class
    ''' <summary>
    ''' F품목란 reads eval.Past_Suppress only in its header pass, so it can change header captions but
    ''' never the values on an item line.
    ''' </summary>
    Private NotInheritable Class eval
        Public Shared ReadOnly Past_Suppress As String = HiddenRuntime.eaFkVdCf4("eval.Past_Suppress")
    End Class
End Class
