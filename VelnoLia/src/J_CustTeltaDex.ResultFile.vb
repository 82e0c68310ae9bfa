' Looks up the registered financial institution record for the chosen bank entry and the company
' code, decrypts its stored account number and institution password, and writes the values as
' labelled lines to the file at junmunFilePath. For three banks with no stored password it first
' asks the user for one in a dialog. Any lookup, dialog or write failure sets the error flag and
' returns before the later steps. Only after the file is written do J_config.result파일생성,
' sendFtpFile and resultFtpFile run, in that order, while the progress bar steps through 10, 20
' and 50.
Option Strict Off
Option Explicit On

#Region " Imports "

Imports System.IO
Imports System.Text
Imports System.Data.SqlClient
Imports dzNet
Imports System.Data.OleDb

#End Region


Partial Public Class J_CustTeltaDex
    Inherits System.Windows.Forms.Form

#Region " Private 변수 "

    ''' <summary>
    ''' Sent as the second query parameter; Nothing becomes an empty string there.
    ''' </summary>
    Private _업체코드 As String
    Private _작성기준일자 As String
    Private _조회시작일자 As String
    ''' <summary>
    ''' Written into the file's last line exactly as it stands.
    ''' </summary>
    Private _조회구분 As String

#End Region

#Region " 결과파일 생성"

    Private Sub result파일생성()

        JTimerPer.Start()
        JProgressBar.Value = 10

        Dim str As String = ""
        Dim acode As String
        Dim sidong As String
        Dim pwd As String
        Dim Geaejago As String
        Dim bankname As String

        bankname = After(Before(cb은행명.Text, ":"), "-")
        ' sidong, the text after "-" in the combo entry, becomes the 고객코드 parameter of the lookup.
        sidong = After(cb은행명.Text, "-")

        Dim dataAdapterA As New OleDbDataAdapter
        Dim Commandbuilder As OleDbCommandBuilder
        Dim Connection = New OleDb.OleDbConnection(config.ConnStr)
        Dim dataTableA As System.Data.DataTable
        Dim sql As String = ""

        ' OleDb matches ? placeholders by position, not by name, so the two AddWithValue calls
        ' must stay in the same order as the marks.
        sql = "select * From 금융기관등록 where 고객코드 = ? and 업체코드 = ?"
        dataAdapterA = New OleDbDataAdapter(sql, Connection)
        dataAdapterA.SelectCommand.Parameters.AddWithValue("@고객코드", If(sidong, ""))
        dataAdapterA.SelectCommand.Parameters.AddWithValue("@업체코드", If(_업체코드, ""))
        Commandbuilder = New OleDbCommandBuilder(dataAdapterA)
        dataTableA = New DataTable
        dataAdapterA.Fill(dataTableA)

        Dim rowView As DataRowView
        Dim row1, row4, row5, row6 As String

        ' Only the first matching row is read; with no row the user is told to register the bank,
        ' the error flag is set and nothing is written.
        If dataTableA.DefaultView.Count > 0 Then
            rowView = dataTableA.DefaultView(0)

            ' The record's values replace bankname and sidong, so from here on those two hold the
            ' 업체코드 and 기업은행 columns rather than the parsed combo text.
            acode = NullToStr(rowView("은행명"))
            bankname = NullToStr(rowView("업체코드"))
            sidong = NullToStr(rowView("기업은행"))
            row4 = FEncry.F암호풀기(NullToStr(rowView("계좌번호")))
            row5 = NullToStr(rowView("실행시스템"))
            row6 = NullToStr(rowView("비밀번호"))
            Geaejago = NullToStr(rowView("기초잔고"))
            row1 = NullToStr(rowView("수집구분"))
            pwd = FEncry.F암호풀기(NullToStr(rowView("기관암호")))
            rowView = Nothing

        Else
            MsgBox("은행정보에 해당내용이 없습니다." & vbCr & "[기초코드관리]->[은행목록]에 해당은행을 등록하여 주십시오")
            J_config.isErrorExist = True
            Exit Sub
        End If

        ' acode can equal at most one entry, so the dialog opens at most once; 산업 with 실행시스템 "5"
        ' skips it, and closing it unsaved stops before the file is written.
        Dim etcbanks() As String = {"산업", "신한", "외환"}

        For i As Integer = 0 To etcbanks.Length - 1

            If (acode = etcbanks(i)) Then
                If (acode = "산업" And row5 = "5") Then
                    Continue For
                ElseIf (pwd = "") Then

                    Dim fm = New 자동수집_카드통장등록_비밀번호
                    fm.ShowDialog()
                    If fm.isSaved = False Then
                        J_config.isErrorExist = True
                        Exit Sub
                    End If

                    pwd = fm.비밀번호
                End If
            End If
        Next

        J_config.알디스업데이트_체크(acode)

        _작성기준일자 = J_DTOC(dt1.Value, True, 0)
        _조회시작일자 = J_DTOC(dt2.Value, True, 0)

        str = "<금융기관세부내역>" & Chr(10) & "1:은행계좌		" & "1" & Chr(10) &
              "2:은행코드		" & acode & Chr(10) &
              "3:은행계좌번호	" & bankname & Chr(10) &
              "4:기업은행 여부	" & sidong & Chr(10) &
              "5:수집방법      	" & row4 & Chr(10) &
              "6:실행시스템  	" & row1 & Chr(10) &
              "7:기관암호	    " & row5 & Chr(10) &
              "8:사용자ID	    " & row6 & Chr(10) &
              "9:공인인증서PW	" & pwd & Chr(10) &
              "10:금융기관 접속시(아이디)	" & Geaejago & Chr(10) &
              "작성기준일자                  " & _작성기준일자 & Chr(10) &
              "조회시작일자                  " & _조회시작일자 & Chr(10) &
              "조회구분                      " & _조회구분 & Chr(10)

        Dim FilePaths As String
        FilePaths = junmunFilePath

        Try
            Dim euckr As Encoding = System.Text.Encoding.GetEncoding("euc-kr")
            ' Passing False overwrites any existing file instead of appending to it.
            Using file1 As New System.IO.StreamWriter(FilePaths, False, euckr)
                file1.Write(str)
            End Using
            JProgressBar.Value = 20
        Catch ex As FileNotFoundException
            isErrorExist = True
            MessageBox.Show(FilePaths & "을(를) 찾을 수 없습니다.", "파일 없음")
            Exit Sub
        Catch ex As DirectoryNotFoundException
            isErrorExist = True
            MessageBox.Show(FilePaths & "경로가 존재하지 않습니다.", "경로 없음")
            Exit Sub
        Catch ex As IOException
            isErrorExist = True
            MessageBox.Show(ex.Message, "파일쓰기 실패")
            Exit Sub
        Finally
        End Try
        '..... txt파일 출력 완료 !!

        JProgressBar.Value = 50
        '결과파일 생성
        Call J_config.result파일생성()
        ' Both FTP steps run only after the file write succeeded.
        Call sendFtpFile()
        Call resultFtpFile()
    End Sub

#End Region

End Class
