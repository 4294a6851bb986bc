' Stand-in for the suite's programs started by path (cspSetup.exe, cspUpdate.exe, ...): one program copied under each name; its window shows its own file name and command-line arguments.
Imports System.IO

Namespace Global.SuiteStandIn

    Friend Module SuiteProgram

        <STAThread>
        Friend Sub Main(args As String())
            Application.EnableVisualStyles()
            Application.SetCompatibleTextRenderingDefault(False)

            Dim fileName As String = Path.GetFileName(Reflection.Assembly.GetEntryAssembly().Location)
            Dim nameValues As New List(Of Object)
            For i As Integer = 0 To args.Length - 1
                nameValues.Add("인수" & (i + 1))
                nameValues.Add(args(i))
            Next

            Dim f As New StandInWindow(fileName, "", nameValues.ToArray())
            ' 상주 데몬은 최소화된 채로 시작한다
            If String.Equals(Path.GetFileNameWithoutExtension(fileName), "cspClickDemon", StringComparison.OrdinalIgnoreCase) Then
                f.WindowState = FormWindowState.Minimized
            End If
            Application.Run(f)
        End Sub

    End Module

End Namespace
