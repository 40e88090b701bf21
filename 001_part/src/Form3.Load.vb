' Loads the screen's lists when Form3 opens by handing the form to a shared module routine, which
' reaches each control by name through late binding. The routine reads settings, then reads two
' comma-separated files. Each line goes into ListBox1 or ListBox2, depending on whether one field
' is empty, and both lists are merged into ListBox3 with ListBox1's entries first. ListBox3 then
' feeds thirty-two combo boxes, which each start with a blank item. It also feeds thirty-two
' trees, whose roots come from GenBunrui and whose children are placed by matching each entry's
' last part against those roots. A failure while reading the files shows its message and ends the
' load before any combo box or tree receives entries.
Imports System.IO
Imports System.Data.OleDb
Imports System.IO.Compression
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The handler holds no logic of its own; everything it shows is built by the module routine it
    ''' forwards to.
    ''' </summary>
    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Passing Me as Object makes every control access inside the routine late-bound, so each
        ' control is found by its name at run time rather than checked when compiling.
        SeihinForm_Load(Me)
    End Sub

End Class

Partial Module Module1

    ''' <summary>
    ''' Fills every list and tree on this screen. The order of steps matters: ListBox3 has to be
    ''' complete before the combo boxes and trees are filled from it.
    ''' Form3 and Form7 both run it, each on its own controls of the same names.
    ''' </summary>
    Public Sub SeihinForm_Load(F As Object)
        ' Because F is typed Object, each !Name below is a late-bound lookup equivalent to
        ' F.Controls("Name"). The string indexer of a control collection returns Nothing for a
        ' name it does not hold, so a missing or renamed control makes the next member access
        ' throw. The outer Catch then reports it, and every later step is skipped.
        With F.Controls

        ' This outer handler covers all steps, but the file-reading block has its own handler, so
        ' only failures outside that block arrive here.
        Try
            !RadioButton1.TabStop = False
            !RadioButton2.TabStop = False

            ' Called before Config1 is tested for the tax label and before Config4 is split.
            ConfigData_Read()

            '税込み税抜き表示
            If Config1 = "税抜き" Or Config1 = "" Then
                !Label35.Text = "(税抜き)"
            Else
                !Label35.Text = "(税込み)"
            End If

            Dim CostList() As String
            CostList = Split(Config4, "<>")

            '品目分類用コンボボックスにアイテム追加
            For Each f1 As String In ItemBunrui
                !ComboBox29.Items.Add(f1)
            Next

            '原価用コンボボックスにアイテム追加(フリーコスト)
            !ComboBox1.Items.Add("")
            !ComboBox2.Items.Add("")
            !ComboBox3.Items.Add("")
            !ComboBox4.Items.Add("")
            !ComboBox5.Items.Add("")
            !ComboBox6.Items.Add("")
            !ComboBox7.Items.Add("")
            !ComboBox8.Items.Add("")
            !ComboBox9.Items.Add("")
            !ComboBox10.Items.Add("")
            !ComboBox11.Items.Add("")
            !ComboBox12.Items.Add("")
            !ComboBox13.Items.Add("")
            !ComboBox14.Items.Add("")
            !ComboBox15.Items.Add("")
            !ComboBox15_1.Items.Add("")
            !ComboBox15_2.Items.Add("")
            !ComboBox15_3.Items.Add("")
            !ComboBox15_4.Items.Add("")
            !ComboBox15_5.Items.Add("")
            !ComboBox16.Items.Add("")
            !ComboBox17.Items.Add("")
            !ComboBox18.Items.Add("")
            !ComboBox19.Items.Add("")
            !ComboBox20.Items.Add("")
            !ComboBox21.Items.Add("")
            !ComboBox22.Items.Add("")
            !ComboBox23.Items.Add("")
            !ComboBox24.Items.Add("")
            !ComboBox25.Items.Add("")
            !ComboBox26.Items.Add("")
            !ComboBox27.Items.Add("")

            ' By the time this block runs, each of the 32 combo boxes already holds a blank first
            ' item, so the entries added from ListBox3 later start at index 1 and the blank stays
            ' selectable at index 0.
            Try

                ' A missing file is skipped without a message, so only the other file's entries
                ' reach the lists.
                If My.Computer.FileSystem.FileExists(File) Then

                    ' File number 1 is closed in the Finally blocks below on success and on
                    ' failure alike.
                    FileOpen(1, File, OpenMode.Input)

                    Do Until EOF(1)

                        ' StrBuff holds only the current line and is overwritten on each pass.
                        StrBuff = LineInput(1)

                        '**************************************************************************

                        'Cost.iniの読み込み
                        Dim data = Split(StrBuff, ",")

                        ' Every line needs at least 18 comma-separated fields because field 17 is
                        ' read; a shorter line, a blank line included, throws, and the inner Catch
                        ' ends the load. Field 6 decides the target: non-empty goes to ListBox1,
                        ' empty to ListBox2. Both keep the same four-part shape, e.g. a line with
                        ' fields a0 to a17 becomes "a6,a0,a1,a17".
                        If data(6) <> "" Then
                            !ListBox1.Items.Add(data(6) & "," & data(0) & "," & data(1) & "," & data(17))
                        Else
                            !ListBox2.Items.Add(data(6) & "," & data(0) & "," & data(1) & "," & data(17))
                        End If

                        '**************************************************************************

                    Loop

                End If

                ' The second file is read after the first, so its entries follow the first file's
                ' entries within ListBox1 and within ListBox2.
                If My.Computer.FileSystem.FileExists(File6) Then

                    ' A separate file number 12 is used here, and the Finally closes it alongside
                    ' number 1.
                    FileOpen(12, File6, OpenMode.Input)

                    Do Until EOF(12)

                        StrBuff = LineInput(12)

                        '**************************************************************************

                        Dim data = Split(StrBuff, ",")

                        ' Lines here need at least 14 fields because field 13 is read, and field 2
                        ' plays the role field 6 plays in the first file. E.g. fields b0 to b13
                        ' give "b2,b0,b1,b13", the same four-part shape as above, so later code
                        ' treats both files alike.
                        If data(2) <> "" Then
                            !ListBox1.Items.Add(data(2) & "," & data(0) & "," & data(1) & "," & data(13))
                        Else
                            !ListBox2.Items.Add(data(2) & "," & data(0) & "," & data(1) & "," & data(13))
                        End If

                        '**************************************************************************

                    Loop

                End If

                ' Every list entry is a string, so the loop variable can be typed String.
                Dim listItem As String = ""

                ' ListBox1 is copied first, so in ListBox3, and hence in every combo box and under
                ' every tree node, entries with a non-empty first part come before those with an
                ' empty one.
                For Each listItem In !ListBox1.Items
                    !ListBox3.Items.Add(listItem)
                Next

                For Each listItem In !ListBox2.Items
                    !ListBox3.Items.Add(listItem)
                Next


            Catch ex As Exception

                ' Shows the message and leaves the routine at once; this Finally and the outer
                ' Finally still run, but no tree, no combo entry and no ComboBox28 text gets set.
                MsgBox(ex.Message)
                Exit Sub

            Finally

                ' Runs on every exit from the Try, Exit Sub included, so neither file number stays
                ' open after a read failure.
                FileClose(1)
                FileClose(12)

            End Try

            ' Each tree gets one root per GenBunrui entry, added in GenBunrui order, so root index
            ' i stands for the i-th entry. The child-placing loops further down depend on that
            ' alignment.
            Dim data1 As String = ""
            For Each data1 In GenBunrui
                !TreeView1.Nodes.Add(data1)
            Next
            ' The remaining 31 trees get the same roots. A tree added to this screen needs its own
            ' loop here and another in the child section, or its Nodes(i) lookup below fails and
            ' the outer Catch ends the load.
            For Each data1 In GenBunrui

                !TreeView2.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView3.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView4.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView5.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView6.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView7.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView8.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView9.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView10.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView11.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView12.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView13.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView14.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView15.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView16.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView17.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView18.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView19.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView20.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView21.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView22.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView23.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView24.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView25.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView26.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView27.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView28.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView29.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView30.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView31.Nodes.Add(data1)
            Next
            For Each data1 In GenBunrui

                !TreeView32.Nodes.Add(data1)
            Next


            ' Each ListBox3 item has exactly four parts, because every part came out of a comma
            ' split and so holds no comma. This means hinmoku always has indices 0 to 3: the field
            ' that chose the list, the two fields shown in combos and trees, then the category
            ' matched against GenBunrui.
            For Each data As String In !ListBox3.Items

                Dim hinmoku() = Split(data, ",")

                ' This is a case-sensitive substring test, e.g. a second part of "J01" gets
                ' JikaAddWord appended to the name while "j01" does not. The change lives only in
                ' this local array, so ListBox3 keeps the plain text.
                If hinmoku(1).Contains("J") = True Then

                    hinmoku(2) += JikaAddWord

                End If

                !ComboBox1.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox2.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox3.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox4.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox5.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox6.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox7.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox8.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox9.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox10.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox11.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox12.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox13.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox14.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox15.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox15_1.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox15_2.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox15_3.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox15_4.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox15_5.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox16.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox17.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox18.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox19.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox20.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox21.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox22.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox23.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox24.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox25.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox26.Items.Add(hinmoku(1) & "," & hinmoku(2))
                !ComboBox27.Items.Add(hinmoku(1) & "," & hinmoku(2))

                ' The scan walks GenBunrui in the same order the roots were added, so counter i
                ' points at the matching root. An entry whose category matches no GenBunrui entry
                ' appears in the combo boxes but in no tree. A category listed twice in GenBunrui
                ' puts the entry under both roots.
                Dim i = 0
                Dim data2 As String = ""
                For Each data2 In GenBunrui
                    ' Exact comparison with =. E.g. with GenBunrui A, B, C and category B, the
                    ' match comes at i = 1, so the entry becomes a child of the second root.
                    If hinmoku(3) = data2 Then
                        !TreeView1.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    ' i is incremented for every GenBunrui entry, matched or not, so it keeps pace
                    ' with the root index.
                    i = i + 1
                Next

                ' The reset makes the next tree's scan start from its first root. Without it, i
                ' would begin past the last root and throw on the first match.
                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView2.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView3.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView4.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView5.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView6.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView7.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView8.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView9.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView10.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView11.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView12.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView13.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView14.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView15.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView16.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView17.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView18.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView19.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView20.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView21.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView22.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView23.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView24.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView25.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView26.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView27.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView28.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView29.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView30.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView31.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next

                ' This is the last of the 32 trees; every combo box and every tree ends up listing
                ' the same entries in the same order.
                i = 0
                For Each data2 In GenBunrui
                    If hinmoku(3) = data2 Then
                        !TreeView32.Nodes(i).Nodes.Add(hinmoku(1) & "," & hinmoku(2))
                    End If
                    i = i + 1
                Next


            Next

            !ComboBox28.Text = "個別に入力"

        Catch ex As Exception
            ' This reports any failure outside the file block, such as a missing control name or a
            ' tree lacking roots. Steps already done stay done, so the screen may be partly
            ' filled, and ComboBox28 is not set.
            MsgBox(ex.Message)
        Finally


            ' Only file number 1 is closed here; on the normal path both numbers were already
            ' closed by the inner Finally.
            FileClose(1)

        End Try

        End With
    End Sub

End Module
