' Gives zero-based ordinal names to the fields of a section record and of a transaction record.
Option Strict On
Public Enum TSEC
    SEC_KEY    ' 0
    SEC_SEQ
    SEC_NAME
    SEC_STATUS
End Enum

Public Enum eT_TRANS
    TRNS_SEQ            ' 0
    TRNS_DT
    TRNS_ACC_CD
    TRNS_CAT_CD
    TRNS_DESC
    TRNS_AMOUNT
    TRNS_TYPE
    TRNS_CHKNUM
    TRNS_COMMENT
    TRNS_TRANS_STATUS
    TRNS_TRANS_NUM
    TRNS_EDIT_BY
    TRNS_EDIT_DT
End Enum
