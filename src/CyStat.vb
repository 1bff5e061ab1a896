''' <summary>
''' 共通の状態: 実行環境に応じた下位クラス、OSのメジャーバージョン、見つかったプリンタの数
''' </summary>
Module CyStat
    Public PrgEnv As ClassForEnvironment
    Public OS_Version As Integer
    Public PrinterNum As Integer

    ''' <summary>
    ''' このプロセスのビット数 (32 または 64) を返す
    ''' </summary>
    Public Function CheckEnvironment() As Integer
        Return IntPtr.Size * 8
    End Function

    Public Sub SetVersionCheckInfo()
        OS_Version = Environment.OSVersion.Version.Major
    End Sub
End Module
