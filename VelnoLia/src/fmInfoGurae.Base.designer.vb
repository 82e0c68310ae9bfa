Partial Public Class fmInfoGurae
    Inherits VelnoLia.fmInfo

End Class
