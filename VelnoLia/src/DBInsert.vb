''' <summary>
''' Members of a Module are shared, so DBInsert1 is called directly by name with no instance and
''' keeps no state between calls.
''' </summary>
Module DBInsert
    ''' <summary>
    ''' Maps a table name to its status message by exact lookup. Every known name returns itself
    ''' followed by the same fixed suffix, so DBInsert1("CODE_BED") gives "CODE_BED 입력 1회".
    ''' Supporting another table means adding one Case line here.
    ''' </summary>
    Function DBInsert1(ByVal cFILE As String) As String
        ' Cases are tested top to bottom and the first match returns at once. The keys are all
        ' distinct, so their order does not change the result. String matching follows the Option
        ' Compare setting in effect, which under the default Binary setting is case-sensitive.
        Select Case cFILE
            Case "TPR_BODY" : Return "TPR_BODY 입력 1회"
            ' Unlike every other case, the key and the name in the returned message are spelled
            ' differently, so callers must pass the key exactly as written here.
            Case "FAMILIY_INFO" : Return "FAMILY_INFO 입력 1회"
            Case "CODE_PATIENT_MEDICARE" : Return "CODE_PATIENT_MEDICARE 입력 1회"
            Case "INSURE_GROUPNO_CODE" : Return "INSURE_GROUPNO_CODE 입력 1회"
            Case "REF_CODE" : Return "REF_CODE 입력 1회"
            Case "REF_CODES" : Return "REF_CODES 입력 1회"
            Case "BAS_PTNTAGE_INFO" : Return "BAS_PTNTAGE_INFO 입력 1회"
            Case "CODE_PATIENT" : Return "CODE_PATIENT 입력 1회"
            Case "CODE_LOCATION" : Return "CODE_LOCATION 입력 1회"
            Case "CODE_DEPT" : Return "CODE_DEPT 입력 1회"
            Case "CODE_DEPT_EMR" : Return "CODE_DEPT_EMR 입력 1회"
            Case "CODE_DEPT_DOCS" : Return "CODE_DEPT_DOCS 입력 1회"
            Case "CODE_KTAS" : Return "CODE_KTAS 입력 1회"
            Case "CODE_BED" : Return "CODE_BED 입력 1회"
            Case "CODE_DOCTOR" : Return "CODE_DOCTOR 입력 1회"
            Case "CODE_USER" : Return "CODE_USER 입력 1회"
            Case "CODE_OCS_BOHUMDAN" : Return "CODE_OCS_BOHUMDAN 입력 1회"
            Case "CODE_OCS_DRMIRROR" : Return "CODE_OCS_DRMIRROR 입력 1회"
            Case "CODE_OCS_BOHUNTENTO" : Return "CODE_OCS_BOHUNTENTO 입력 1회"
            Case "CODE_OCS_COMPANYN" : Return "CODE_OCS_COMPANYN 입력 1회"
            Case "CODE_OCS_COMPANY" : Return "CODE_OCS_COMPANY 입력 1회"
            Case "CODE_SPECIAL" : Return "CODE_SPECIAL 입력 1회"
            Case "CODE_ROOM" : Return "CODE_ROOM 입력 1회"
            ' Mixed-case keys such as this one must be passed with the same casing whenever
            ' comparison is case-sensitive, or they fall through to the empty result.
            Case "CODE_SOURCE_Disease" : Return "CODE_SOURCE_Disease 입력 1회"
            Case "CODE_OCS_DRC20_POST" : Return "CODE_OCS_DRC20_POST 입력 1회"
            Case "CODE_JONGSONG_OLD10" : Return "CODE_JONGSONG_OLD10 입력 1회"
            Case "CODE_JONGSONG_Extend" : Return "CODE_JONGSONG_Extend 입력 1회"
            Case "CODE_JONGSONG_NEW10" : Return "CODE_JONGSONG_NEW10 입력 1회"
            Case "CODE_OCS_HYUNGOFFICE" : Return "CODE_OCS_HYUNGOFFICE 입력 1회"
            Case "CODE_OCS_DRLGICODE" : Return "CODE_OCS_DRLGICODE 입력 1회"
            Case "CODE_OCS_DRGUN" : Return "CODE_OCS_DRGUN 입력 1회"
            Case "CODE_OCS_DRBOKCHE" : Return "CODE_OCS_DRBOKCHE 입력 1회"
            Case "CODE_OCS_HOI" : Return "CODE_OCS_HOI 입력 1회"
            Case "CODE_OCS_DRJUNGOLITY" : Return "CODE_OCS_DRJUNGOLITY 입력 1회"
            Case "CODE_OCS_DRRECODE" : Return "CODE_OCS_DRRECODE 입력 1회"
            Case "CODE_OCS_DRYHCODE" : Return "CODE_OCS_DRYHCODE 입력 1회"
            Case "CODE_OCS_DR_DRUG" : Return "CODE_OCS_DR_DRUG 입력 1회"
            Case "CODE_OCS_ORDER" : Return "CODE_OCS_ORDER 입력 1회"
            Case "CODE_OCS_DRCDJONG" : Return "CODE_OCS_DRCDJONG 입력 1회"
            Case "CODE_OCS_KIHO" : Return "CODE_OCS_KIHO 입력 1회"
            Case "CODE_MRS" : Return "CODE_MRS 입력 1회"
            Case "CODE_JONGGYO" : Return "CODE_JONGGYO 입력 1회"
            Case "LORMELIA_SYS_VER" : Return "LORMELIA_SYS_VER 입력 1회"
            Case "CODE_OCS_TESTCODE" : Return "CODE_OCS_TESTCODE 입력 1회"
            Case "CODE_ADMINFO" : Return "CODE_ADMINFO 입력 1회"
            Case "LORMELIA_PASS_SUSIM" : Return "LORMELIA_PASS_SUSIM 입력 1회"
            Case "CODE_OCS_VACCINE" : Return "CODE_OCS_VACCINE 입력 1회"
            Case "CODE_OCS_VACCINE_MULTI" : Return "CODE_OCS_VACCINE_MULTI 입력 1회"
            Case "CODE_HANSARAM" : Return "CODE_HANSARAM 입력 1회"
            Case "CODE_HANSARAM_BOHUM" : Return "CODE_HANSARAM_BOHUM 입력 1회"
            Case "CODE_OCS_YOYANG" : Return "CODE_OCS_YOYANG 입력 1회"
            Case "CODE_OCS_YOYANG_SUB" : Return "CODE_OCS_YOYANG_SUB 입력 1회"
            Case "CODE_OCS_YOYANG_BOK" : Return "CODE_OCS_YOYANG_BOK 입력 1회"
            Case "CODE_OCS_GWAN" : Return "CODE_OCS_GWAN 입력 1회"
            Case "CODE_OCS_ILSU_LIST" : Return "CODE_OCS_ILSU_LIST 입력 1회"
            Case "CODE_OCS_BOHUMMINLI" : Return "CODE_OCS_BOHUMMINLI 입력 1회"
            Case "CODE_OCS_HP_CODE" : Return "CODE_OCS_HP_CODE 입력 1회"
            ' The numbered CODE_OCS_DRY_ keys are separate cases from 1 to 5. Any other number has
            ' no case and gets the empty text.
            Case "CODE_OCS_DRY_1" : Return "CODE_OCS_DRY_1 입력 1회"
            Case "CODE_OCS_DRY_2" : Return "CODE_OCS_DRY_2 입력 1회"
            Case "CODE_OCS_DRY_3" : Return "CODE_OCS_DRY_3 입력 1회"
            Case "CODE_OCS_DRY_4" : Return "CODE_OCS_DRY_4 입력 1회"
            Case "CODE_OCS_DRY_5" : Return "CODE_OCS_DRY_5 입력 1회"
            ' Any unlisted name, an empty string, or Nothing ends here, because Visual Basic
            ' compares Nothing as an empty string. Callers can therefore test the result for empty
            ' to tell unknown tables apart.
            Case Else
                Return ""
        End Select
    End Function
End Module
