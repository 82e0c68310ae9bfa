Partial Public Class TIOSHEET

    ''' <summary>
    ''' Form state read across the pieces: closed without a slip, a cell being edited, central-logistics
    ''' mode (per-line 고객코드), move to the next row after input, member-only view (no totals), and the
    ''' one-shot request (Timer2) to focus tb상호.
    ''' </summary>
    Private m강제종료, m편집중, m물류중앙, is다음행이동, X회원, is상호포커스요청 As Boolean
    ''' <summary>
    ''' Defaults for blank 단위코드/수주번호 cells, and the unit-column layout read by OilUtil.F단위컬럼양식읽기.
    ''' </summary>
    Private m기본단위코드, m기본수주번호, m단위컬럼양식 As String

End Class
