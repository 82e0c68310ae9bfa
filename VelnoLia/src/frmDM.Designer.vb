Partial Class frmDM
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FpS2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp전체여백S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp낱개여백S As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents Fp2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents Fp전체여백 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt디폴트 As System.Windows.Forms.Button
    Friend WithEvents bt테스트인쇄 As System.Windows.Forms.Button
    Friend WithEvents Fp낱개여백 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents gb출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb거래처끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cb거래처정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents lb전체출력 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents rd미지급금 As System.Windows.Forms.RadioButton
    Friend WithEvents rd미수금 As System.Windows.Forms.RadioButton
    Friend WithEvents rd전체거래처 As System.Windows.Forms.RadioButton
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents bt인쇄대상확인 As System.Windows.Forms.Button
    Friend WithEvents bt거래검색 As System.Windows.Forms.Button
    Friend WithEvents Fp거래 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp거래S As FarPoint.Win.Spread.SheetView
    Friend WithEvents rd계산서 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents kind시작 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents kind끝 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Fp시작위치 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp시작위치S As FarPoint.Win.Spread.SheetView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt개별추가 As System.Windows.Forms.Button
    Friend WithEvents gb출력조건 As System.Windows.Forms.GroupBox
    Friend WithEvents bt기본폰트 As System.Windows.Forms.Button
    Friend WithEvents bt우편번호폰트 As System.Windows.Forms.Button
    Friend WithEvents bt수신자폰트 As System.Windows.Forms.Button
    Friend WithEvents FontDlg As System.Windows.Forms.FontDialog
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents bt주소록저장 As System.Windows.Forms.Button
    Friend WithEvents bt주소록열기 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bt액셀출력 As System.Windows.Forms.Button
    Friend WithEvents ck전자계산서발행건제외 As System.Windows.Forms.CheckBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents bt검색결과삭제 As System.Windows.Forms.Button
    Friend WithEvents lb검색갯수 As System.Windows.Forms.Label
    Friend WithEvents lb라벨 As System.Windows.Forms.Label
    Friend WithEvents tbDM라벨내용 As System.Windows.Forms.TextBox
    Friend WithEvents lb이미지 As System.Windows.Forms.Label
    Friend WithEvents tbDM이미지내용 As System.Windows.Forms.TextBox
    Friend WithEvents bt도움말 As System.Windows.Forms.Button

    Public WORK As String
    Public mCust As Integer
    Public mCustName As String
    Private mSql As String
    Private mDataSet As System.Data.DataSet
    Private mAdapter As System.Data.OleDb.OleDbDataAdapter
    Private mDataView As System.Data.DataView
    Private mCount As Integer
    Private mIndexes() As Integer
    Private mSortField As String
    Private mFilter As String
    Private mStartRow As Integer
    Private mEndRow As Integer
    Private mZipCode As String
    Private mAddress As String
    Private mReceiver As String
    Private mSender As String
    Private pcw() As Integer
    Private pcv() As Integer
    Private mLabelText As String
    Private mImagePath As String
    Private mPrinterName As String
    Private mPaperKind As String
    Private mStartDate As String
    Private mEndDate As String
    Private mCustFrom As String
    Private mCustTo As String
    Private mKind As String
    Private mLines() As String
    Private mPrintList As System.Collections.ArrayList
    Private mCells() As String
    Private mRects() As System.Drawing.RectangleF
    Private mPageIndex As Integer
    Private mBaseFont As System.Drawing.Font
    Private mZipFont As System.Drawing.Font
    Private mReceiverFont As System.Drawing.Font
    Private mLoaded As Boolean
    Private mChanged As Boolean
    Private mFpUtil1 As fp유틸
    Private pds As fp유틸
    Private pdt As fp유틸
End Class
