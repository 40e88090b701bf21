''' <summary>
''' Runs each test on a thread of its own, where the program's default forms (My.Forms) start
''' new, and answers the program's message boxes from a WinForms timer on that thread.
''' </summary>
Friend Module Ui
    Public Messages As New List(Of String)
    Public Answers As New Queue(Of DialogResult)
    Private Answered As New HashSet(Of Form)
    ''' <summary>
    ''' Under Mono, Microsoft.VisualBasic's FileOpen reads and writes UTF-8 whatever the locale, so
    ''' the data files the program reads are UTF-8 here.
    ''' </summary>
    Public ReadOnly UTF8 As New Text.UTF8Encoding(False)

    Public ReadOnly Property Forms As 原価計算女王.My.MyProject.MyForms
        Get
            Return 原価計算女王.My.MyProject.Forms
        End Get
    End Property

    Public Sub Run(body As Action)
        Dim err As Exception = Nothing
        Messages.Clear()
        Answers.Clear()
        Dim th As New Threading.Thread(
            Sub()
                Dim timer As New Timer With {.Interval = 50}
                AddHandler timer.Tick, AddressOf Answer
                timer.Start()
                Try
                    body()
                Catch ex As Exception
                    err = ex
                End Try
                timer.Dispose()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    f.Dispose()
                Next
            End Sub)
        th.SetApartmentState(Threading.ApartmentState.STA)
        th.Start()
        th.Join()
        If err IsNot Nothing Then
            Throw New Exception(err.ToString())
        End If
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If f.GetType().Name = "MessageBoxForm" AndAlso Answered.Add(f) Then
                Messages.Add(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
            End If
        Next
    End Sub

    ''' <summary>Lets the forms handle their pending events (Shown, selection changes).</summary>
    Public Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>An empty data folder with the tax setting made, so the start asks nothing.</summary>
    Public Sub Reset(Optional config As String = "税抜き,,,,,,,,,,")
        If IO.Directory.Exists(Dir) Then
            IO.Directory.Delete(Dir, True)
        End If
        IO.Directory.CreateDirectory(Dir)
        Config1 = ""
        Config2 = ""
        If config IsNot Nothing Then
            Put(ConfigFile, config)
        End If
    End Sub

    Public Sub Put(path As String, ParamArray lines() As String)
        IO.File.WriteAllText(path, String.Concat(lines.Select(Function(l) l & vbCrLf)), UTF8)
    End Sub

    Public Function Lines(path As String) As String()
        Return IO.File.ReadAllText(path, UTF8).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Public Const Flour As String = "1,強力粉,5000,25000,365,100,きょうりょくこ,,,,,1.5,100,2.7,100,0,100,粉類,11.8,100,71.7,100,0,100,0,100,0,100,,5400,0.08,,,,,,,,削除厳禁"
    Public Const Butter As String = "2,バター,1000,450,700,100,ばたー,,,,,81,100,0,100,1.9,100,油脂,0.6,100,0.2,100,0,100,0,100,0,100,,1080,0.08,,,,,,,,削除厳禁"
    Public Const Roll As String = "1,バターロール,ばたーろーる,,,1#強力粉#400######<>2#バター#100######,50,,,,,150,g,テーブルロール類,,,90,162,0.08,<><><><><><><>,,,,,,,,削除厳禁"

    ''' <summary>DATA.md's two ingredients and one product, then the main window started.</summary>
    Public Sub StartWithRoll()
        Reset()
        Put(Module1.File, Flour, Butter)
        Put(File2, Roll)
        Forms.Form1.Show()
        Pump()
    End Sub

    ''' <summary>
    ''' Confirms a 4 by 3 picture in the dialog while another reader holds the file open for reading
    ''' only, as a viewer would.
    ''' </summary>
    Public Sub PickHeldPicture(Dialog As OpenFileDialog)
        Dim Picture As String = IO.Path.Combine(IO.Path.GetTempPath(), "picture.png")
        Using B As New Drawing.Bitmap(4, 3)
            B.Save(Picture)
        End Using
        Using Held As New IO.FileStream(Picture, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
            Dialog.FileName = Picture
            GetType(FileDialog).GetMethod("OnFileOk", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Dialog, {New ComponentModel.CancelEventArgs()})
        End Using
    End Sub
End Module
