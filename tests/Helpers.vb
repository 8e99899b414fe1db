Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports H88xxRS_Net
Imports Xunit

' 記録計スタンドインは /dev/ttyS8 から順に並ぶので、テストは一つずつ動かす
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' テストの下ごしらえ: 記録計スタンドインの起動、イベントの発生、メッセージボックスの応答
Module Helpers
    ''' <summary>
    ''' Worked out once by walking up from the test binary's folder until stubs/recorders.sh
    ''' appears. Wave files, stubs/bin and each process's working directory are resolved against it.
    ''' </summary>
    Public ReadOnly Root As String = FindRoot()

    Private Function FindRoot() As String
        Dim d As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.File.Exists(IO.Path.Combine(d, "stubs", "recorders.sh"))
            ' Trimming the slash makes GetDirectoryName drop the last folder, not an empty part
            ' after the slash.
            d = IO.Path.GetDirectoryName(d.TrimEnd("/"c))
        Loop
        Return d
    End Function

    ' The program was written for a Japanese desktop: dates as yyyy/MM/dd.
    Public Sub JapaneseCulture()
        ' Only the calling thread's culture changes.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("ja-JP")
    End Sub

    ' recorders.sh の引数 (MODEL:OPTIONS:WAVEFILE ...) で記録計を /dev/ttyS8 から立てる
    Public Sub StartRecorders(ParamArray specs() As String)
        ' Run blocks until the script exits, so the test goes on only after the script has
        ' returned.
        Run("bash", """" & Root & "/stubs/recorders.sh"" " & String.Join(" ", specs))
    End Sub

    ''' <summary>
    ''' env is "NAME=value;NAME=value". Each value is everything after its first "=", so a value may
    ''' contain "=" but not ";".
    ''' </summary>
    Public Function Run(ByVal exe As String, ByVal args As String, Optional ByVal env As String = Nothing) As Integer
        Dim psi As New ProcessStartInfo(exe, args) With {.UseShellExecute = False, .WorkingDirectory = Root}
        If env IsNot Nothing Then
            For Each kv As String In env.Split(";"c)
                psi.EnvironmentVariables(kv.Split("="c)(0)) = kv.Substring(kv.IndexOf("="c) + 1)
            Next
        End If
        Using p As Process = Process.Start(psi)
            ' 600000 ms is ten minutes. After that the process is killed.
            If Not p.WaitForExit(600000) Then p.Kill()
            Return p.ExitCode
        End Using
    End Function

    ' 子プロセスで筋書きを動かし、その "名前=値" の行を返す
    Public Function RunChild(ByVal ParamArray args() As String) As Dictionary(Of String, String)
        ' The temporary file starts empty. Only the child's Report lines fill it.
        Dim outFile As String = IO.Path.GetTempFileName()
        ' The child is this same test assembly started as a program under mono, where Child.Main
        ' reads the arguments.
        Dim exe As String = New Uri(Assembly.GetExecutingAssembly().CodeBase).LocalPath
        ' Arguments are joined with spaces, so only the output file is quoted. The other arguments
        ' must not contain spaces.
        Dim code As Integer = Run("mono", """" & exe & """ " & args(0) & " """ & outFile & """ " & String.Join(" ", args.Skip(1)),
                                  "LANG=ja_JP.UTF-8;MONO_IOMAP=all;LD_PRELOAD=" & Root & "/stubs/bin/ptyshim.so")
        ' The "exit" entry holds the process exit code, which the measurement tests expect to be
        ' "0".
        Dim result As New Dictionary(Of String, String) From {{"exit", CStr(code)}}
        For Each line As String In IO.File.ReadAllLines(outFile)
            ' Each line is split at its first "=". A name reported again overwrites the earlier
            ' value, so only the last label1 or frequency line is kept.
            result(line.Substring(0, line.IndexOf("="c))) = line.Substring(line.IndexOf("="c) + 1)
        Next
        Return result
    End Function

    Public Sub Raise(ByVal ctl As Control, ByVal name As String)
        ' Calls the protected On<name>(EventArgs) method by reflection. For example, "Leave" calls
        ' OnLeave, which raises Leave as the user would.
        ctl.GetType().GetMethod("On" & name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, New Object() {EventArgs.Empty})
    End Sub

    ' 開いたメッセージボックスを閉じてその本文を said に残し、ファイルダイアログには fileName を
    ' 入れて保存を押す (モーダルループの中でタイマーが回る)
    Public Function AnswerDialogs(ByVal said As List(Of String), Optional ByVal fileName As String = "") As Windows.Forms.Timer
        ' The 200 ms ticks need a running message loop, such as Pump's DoEvents or a modal
        ' dialog's own loop.
        Dim t As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' The list copy keeps the loop from breaking as closing forms
                               ' change OpenForms.
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   ' Message boxes and file dialogs are recognised by the names of
                                   ' the runtime's own form types.
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       ' Records the controls' texts joined by spaces, followed by
                                       ' the title.
                                       said.Add(String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text)) & f.Text)
                                       f.Close()
                                   ElseIf f.GetType().Name = "DialogForm" Then
                                       ' The editable (DropDown) combo is the file name box.
                                       f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                                       CType(f.AcceptButton, Button).PerformClick()
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function
End Module
