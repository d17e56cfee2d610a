Public Class Form8
    ' 联系方式，与 Form1.Label1 及其提示相同。
End Class
