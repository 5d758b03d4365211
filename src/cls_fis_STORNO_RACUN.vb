' Declares two enums in the partial cls_fis class: a storno type and a status.
Partial Public Class cls_fis
    Enum Enum_STORNO_RAČUN_TYPE
        STORNO_STANDARD = 0
        STORNO_POSEBNA = 1
    End Enum

    Enum Enum_STORNO_RAČUN_STATUS
        PROCESSINGG = 0
        FINISHED_FAIL = 1
        FINISHED_SUCCESS = 2
    End Enum


End Class
