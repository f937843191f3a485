'------------------------------------------------------------------------------
' プロジェクトのリソースです。アイコンは埋め込みリソースの .ico から読み込みます。
' My.Resources.xxx と My.Resources.Resources.xxx のどちらでも参照できます。
'------------------------------------------------------------------------------

Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        '//ウィンドウのアイコン(画像は空白のプレースホルダー)
        Friend ReadOnly Property _2010_11_06_飛騨旅行_015() As Global.System.Drawing.Icon
            Get
                Using s As Global.System.IO.Stream = GetType(Resources).Assembly.GetManifestResourceStream("2010_11_06_飛騨旅行_015.ico")
                    Return New Global.System.Drawing.Icon(s)
                End Using
            End Get
        End Property
    End Module
End Namespace
