Option Strict Off
Option Explicit On 

Imports System.Data.OleDb

''' <summary>
''' Loads one e-invoice record by SEQ and eTAX_WAY and shows it. On 실행 it deletes or updates rows in
''' the tax database, depending on the record's current status and the checked radio button. The
''' caller reads the outcome from cReturn after the form closes.
''' </summary>
Public Class eTaxSTAT사용안함

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set to "SUCSESS" only after a DELETE or UPDATE has run. Every other exit path through the
    ''' buttons resets it to an empty string.
    ''' </summary>
    Public cReturn As String = ""
    Public DOC_NUMBER As String = ""
    Public c사업번호 As String = ""
    Public TAX_BIGO As String = ""
    Public is매입 As Boolean
    Public SEQ As Integer
    Public eTAX_WAY As Integer
    Public autokeyVAT As Integer
    ''' <summary>
    ''' Refilled on Load and again on every 실행 click. Only the first row of its DefaultView is read.
    ''' </summary>
    Public dt_DOC_NUMBER As DataTable

#Region " Windows Form 디자이너에서 생성한 코드 "
    Public Sub New()
        MyBase.New()
        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

    End Sub
#End Region

    Private Sub eTaxSTAT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '전자세금 계산서
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            util.F버튼색상처리(Me.BackColor, bt도움말, bt실행, bt입출금취소)

        End If

        Dim tmpSTAT As String = ""
        Dim DOC_NUMBER As String = ""

        ' SEQ and eTAX_WAY must be set before the form loads, because this lookup uses them.
        dt_DOC_NUMBER = VatUtil.P전자계산서SEQ레코드(SEQ, eTAX_WAY, False)

        If dt_DOC_NUMBER.Rows.Count > 0 Then
            With dt_DOC_NUMBER.DefaultView(0)
                tmpSTAT = VatUtil.P전자계산서상태(util.NullToStr(.Item("STAT")), False)
                DOC_NUMBER = util.NullToStr(.Item("DOCNO"))

                TAX_BIGO = util.NullToStr(.Item("BIGO"))
                ' Overwrites SEQ with the record's own SEQ column. The SQL in bt실행_Click uses this
                ' value.
                SEQ = Convert.ToInt32(util.NullToNum(.Item("SEQ")))
                ' The label shows the status after it passes through P전자계산서상태. F최신상태읽기 passes the
                ' STAT column through the same function.
                Label1.Text = "계산서상태: " + tmpSTAT
                Label2.Text = util.NullToStr(.Item("NAME")) + "님 거래처(" + util.NullToStr(.Item("ACCTCD"))
                Label3.Text = util.NullToStr(.Item("PNAME")) + " 전표번호(" + util.TRG(util.NullToNum(.Item("PICGUM")), config.xxPICGUM, "") + "-" + util.TRG(util.NullToNum(.Item("JUGUM")), config.xxPICGUM, "")
            End With
        End If

    End Sub

    ''' <summary>
    ''' Re-reads the record so that 실행 acts on the current status, not on the one shown at load. If
    ''' no row is found, it clears cReturn, closes the form and returns an empty string. Close does
    ''' not end the calling handler, so that handler carries on with the empty status.
    ''' </summary>
    Public Function F최신상태읽기() As String
        Dim tmpSTAT As String = ""
        dt_DOC_NUMBER = VatUtil.P전자계산서SEQ레코드(SEQ, eTAX_WAY, False)

        If dt_DOC_NUMBER.Rows.Count > 0 Then
            With dt_DOC_NUMBER.DefaultView(0)
                tmpSTAT = VatUtil.P전자계산서상태(util.NullToStr(.Item("STAT")), False)
            End With
        Else
            MsgBox("DB에 등록된 전자자금 계산서 건을 찾지 못했습니다..")
            cReturn = ""
            Me.Close()
        End If

        Return tmpSTAT


    End Function

    Private Sub eTaxSTAT_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        '전자세금 계산서

    End Sub

    Private Sub bt실행_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt실행.Click
        '전자세금 계산서
        Dim sqlCmd As System.Data.OleDb.OleDbCommand
        Dim labelStat As String = F최신상태읽기()
        '실제 세금 처리
        Dim conn As System.Data.OleDb.OleDbConnection

        ' Only eTAX_WAY = 1 uses the new host connection. Any other value, including 0, uses the
        ' old one.
        Select Case eTAX_WAY

            Case 1
                conn = New OleDbConnection(config.HostTaxNewConnStr)
            Case Else
                conn = New OleDbConnection(config.HostTaxOldConnStr)
        End Select


        ' For these statuses, either action runs without any further check.
        Dim sta공통() As String = {"완성대기", "보관문서", "처리완료"}

        If util.StrASCAN(sta공통, labelStat) > -1 Then

            ' If neither radio button is checked, nothing runs, the form stays open and cReturn is
            ' left unchanged.
            If Me.rd승인취소.Checked Then

                conn.Open()

                sqlCmd = conn.CreateCommand
                ' SEQ is an Integer, so the concatenated text is always a plain number. The
                ' connection is opened and closed around this single command.
                Try
                    sqlCmd.CommandText = "DELETE FROM NE_VTX_CANCEL WHERE   DOCNO = " & Me.SEQ
                    sqlCmd.ExecuteNonQuery()
                Finally
                    conn.Close()
                End Try
                cReturn = "SUCSESS"

                Me.Close()

            ElseIf Me.rd재발행.Checked Then

                conn.Open()
                sqlCmd = conn.CreateCommand
                ' Reissue sets STAT and TERR to '98' and clears bigo on every row whose pdocd
                ' equals SEQ.
                Try
                    sqlCmd.CommandText = "UPDATE NE_VTX_VOUCHER SET STAT ='98', TERR ='98',bigo = '' WHERE   pdocd  = " & Me.SEQ
                    sqlCmd.ExecuteNonQuery()
                Finally
                    conn.Close()
                End Try

                cReturn = "SUCSESS"
                Me.Close()

            End If

        ElseIf util.StrASCAN(New String() {"송신오류", "송신중"}, labelStat) > -1 Then

            If Me.rd승인취소.Checked Then

                ' Cancel goes ahead only when P전자계산서송신건수(1, 0, "") returns True. Exit Sub is
                ' needed because Close alone would let the DELETE below run.
                If Not VatUtil.P전자계산서송신건수(1, 0, "") Then
                    util.SIGN("전송대기건 또는 전송중인건이 있을 경우 취소를 진행 할 수 없습니다.", 2, "경고", True, False, True)
                    cReturn = ""
                    Me.Close()
                    Exit Sub
                End If
                conn.Open()

                sqlCmd = conn.CreateCommand
                Try
                    sqlCmd.CommandText = "DELETE FROM NE_VTX_CANCEL WHERE   DOCNO  = " & Me.SEQ
                    sqlCmd.ExecuteNonQuery()
                Finally
                    conn.Close()
                End Try
                cReturn = "SUCSESS"
                Me.Close()

            ElseIf Me.rd재발행.Checked Then
                MsgBox("송신 오류의 경우 재발행이 지원되지않습니다." + vbNewLine + "입출금 취소 혹은 승인취소 후 재발행하세요.", MsgBoxStyle.Critical, "상태는:" + labelStat)
                cReturn = ""
                Me.Close()

            End If

        Else

            ' Reached for every other status, including the empty string returned when no record
            ' was found.
            MsgBox("전자자금계산서 입출금취소 작업은 반려, 혹은 송신완료 진행 중입니다.", MsgBoxStyle.Critical, "상태는:" + labelStat)
            cReturn = ""

            Me.Close()


        End If

    End Sub

    ''' <summary>
    ''' The 종료 button closes the form with an empty cReturn, so the caller sees that no action was
    ''' taken.
    ''' </summary>
    Private Sub bt입출금취소_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt입출금취소.Click
        '전자세금 계산서
        cReturn = ""
        Me.Close()
    End Sub

    Private Sub bt도움말_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt도움말.Click
        '전자세금 계산서
    End Sub

End Class
