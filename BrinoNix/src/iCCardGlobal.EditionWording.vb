' Rewrites visible wording for the current application type. replaceStr4Control looks up
' replacement text in resStr4ReplaceNew, keyed by a base name plus applicationType, and
' substitutes it into a string or an object's Text. It then recurses into child controls, menu
' links, grid columns, tree nodes and docking tabs. Both module fields must be set before the
' first call, and if none of the three replacement keys has a value nothing is changed.
' getBuidingCompanyName separately reads one note field from the system parameter table through
' the OleDb connection string g_cnStrAcc.
Imports System.Text
Imports System.Security.Cryptography

Imports C1.Win.C1Input
Imports C1.Win.C1TrueDBGrid
Imports C1.C1Excel
Imports C1.Win.C1Command
Imports C1.Win.C1PrintPreview
Imports C1.C1PrintDocument
Imports System
Imports System.Runtime.InteropServices


Partial Module iCCardGlobal
    ''' <summary>
    ''' Holds both the base strings (keys "Department", "Section" and "ApplicationTitle") and their
    ''' replacements (the same keys with applicationType appended). While it is Nothing,
    ''' replaceStr4Control fails on its first lookup and returns with nothing changed.
    ''' </summary>
    Public resStr4ReplaceNew As Resources.ResourceManager
    ''' <summary>
    ''' Suffix appended to each base key to pick the replacement text; for example, with
    ''' applicationType "X" the replacement for "Section" is read from the key "SectionX".
    ''' </summary>
    Public applicationType As String

    ''' <summary>
    ''' Works through late binding. A String argument is replaced and handed back through ByRef,
    ''' while any other object has its Text rewritten. The method then recurses into the object's
    ''' children according to its type. bControl only matters for strings: when it is False, the
    ''' string gets an extra replacement pass in the first block before the general pass.
    ''' </summary>
    Public Sub replaceStr4Control(ByRef mainControl As Object, Optional ByVal bControl As Boolean = True)
        '改变在窗口上显示的字符串
        Dim tControl As Control
        Dim sKey As String
        Dim tempCon, tempG As Object

        Dim s, sNew As String
        ' Gate: continue only if at least one of the three replacement keys has a value.
        ' ResourceManager.GetString returns Nothing for a missing key, and VB's = treats Nothing
        ' as equal to "", so a missing resource and an empty one both count as absent.
        Try
            sKey = "Department"
            sNew = resStr4ReplaceNew.GetString(sKey & applicationType)
            If sNew = "" Then
                sKey = "Section"
                sNew = resStr4ReplaceNew.GetString(sKey & applicationType)
                If sNew = "" Then
                    sKey = "ApplicationTitle"
                    sNew = resStr4ReplaceNew.GetString(sKey & applicationType)
                    If sNew = "" Then Exit Sub
                End If
            End If
            ' Only a plain string is handled here; controls skip this block and are processed by
            ' the general pass below.
            If bControl = False Then
                If TypeOf mainControl Is String Then
                    sKey = "Department"
                    sNew = resStr4ReplaceNew.GetString(sKey & applicationType)
                    If sNew <> "" Then
                        ' Example: with "Department" = "Dept" and "DepartmentX" = "Unit", the text
                        ' "Dept list" becomes "Unit list". String.Replace swaps every occurrence
                        ' and is case-sensitive.
                        mainControl = mainControl.Replace(resStr4ReplaceNew.GetString(sKey), resStr4ReplaceNew.GetString(sKey & applicationType))
                    End If
                    sKey = "Section"
                    sNew = resStr4ReplaceNew.GetString(sKey & applicationType)
                    If sNew <> "" Then
                        mainControl = mainControl.Replace(resStr4ReplaceNew.GetString(sKey), resStr4ReplaceNew.GetString(sKey & applicationType))
                    End If
                    sKey = "ApplicationTitle"
                    sNew = resStr4ReplaceNew.GetString(sKey & applicationType)
                    If sNew <> "" Then
                        mainControl = mainControl.Replace(resStr4ReplaceNew.GetString(sKey), resStr4ReplaceNew.GetString(sKey & applicationType))
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any failure during the lookups, such as resStr4ReplaceNew being Nothing, ends the
            ' call silently with no text changed and no recursion.
            Exit Sub
        End Try

        Try
            Try
                ' These types skip the Text rewrite, because Exit Try jumps past the rest of this
                ' inner block. Data-column captions are handled in the next block instead.
                If TypeOf mainControl Is C1DataColumn Then Exit Try
                If TypeOf mainControl Is C1DisplayColumn Then Exit Try
                If TypeOf mainControl Is C1CommandHolder Then Exit Try
                If TypeOf mainControl Is DateTimePicker Then Exit Try


                sKey = "Department"
                sNew = resStr4ReplaceNew.GetString(sKey & applicationType)
                If sNew <> "" Then
                    If TypeOf mainControl Is String Then
                        mainControl = mainControl.Replace(resStr4ReplaceNew.GetString(sKey), resStr4ReplaceNew.GetString(sKey & applicationType))
                    Else
                        ' Late-bound access: an object without a Text property throws here. The
                        ' inner Catch swallows that exception, so the caption handling and
                        ' recursion below still run.
                        mainControl.Text = mainControl.Text.Replace(resStr4ReplaceNew.GetString(sKey), resStr4ReplaceNew.GetString(sKey & applicationType))
                    End If
                End If
                sKey = "Section"
                sNew = resStr4ReplaceNew.GetString(sKey & applicationType)
                If sNew <> "" Then
                    If TypeOf mainControl Is String Then
                        mainControl = mainControl.Replace(resStr4ReplaceNew.GetString(sKey), resStr4ReplaceNew.GetString(sKey & applicationType))
                    Else
                        mainControl.Text = mainControl.Text.Replace(resStr4ReplaceNew.GetString(sKey), resStr4ReplaceNew.GetString(sKey & applicationType))
                    End If
                End If
                sKey = "ApplicationTitle"
                sNew = resStr4ReplaceNew.GetString(sKey & applicationType)
                If sNew <> "" Then
                    If TypeOf mainControl Is String Then
                        mainControl = mainControl.Replace(resStr4ReplaceNew.GetString(sKey), resStr4ReplaceNew.GetString(sKey & applicationType))
                    Else
                        mainControl.Text = mainControl.Text.Replace(resStr4ReplaceNew.GetString(sKey), resStr4ReplaceNew.GetString(sKey & applicationType))
                    End If
                End If
                ' For menu links, the replaced text is written to the link's underlying Command.
                ' Links whose Text is "-" are left untouched.
                If TypeOf mainControl Is C1CommandLink Then
                    Try
                        sKey = "Department"
                        sNew = resStr4ReplaceNew.GetString(sKey & applicationType)
                        If sNew <> "" Then
                            If CType(mainControl, C1CommandLink).Text <> "-" Then
                                CType(mainControl, C1CommandLink).Command.Text = mainControl.Text.Replace(resStr4ReplaceNew.GetString(sKey), resStr4ReplaceNew.GetString(sKey & applicationType))
                            End If
                        End If
                        sKey = "Section"
                        sNew = resStr4ReplaceNew.GetString(sKey & applicationType)
                        If sNew <> "" Then
                            If CType(mainControl, C1CommandLink).Text <> "-" Then
                                CType(mainControl, C1CommandLink).Command.Text = mainControl.Text.Replace(resStr4ReplaceNew.GetString(sKey), resStr4ReplaceNew.GetString(sKey & applicationType))
                            End If
                        End If
                        sKey = "ApplicationTitle"
                        sNew = resStr4ReplaceNew.GetString(sKey & applicationType)
                        If sNew <> "" Then
                            If CType(mainControl, C1CommandLink).Text <> "-" Then
                                CType(mainControl, C1CommandLink).Command.Text = mainControl.Text.Replace(resStr4ReplaceNew.GetString(sKey), resStr4ReplaceNew.GetString(sKey & applicationType))
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                End If
            Catch ex As Exception
            End Try
            ' Grid data columns get only the Department and Section replacements applied to their
            ' Caption; ApplicationTitle is not applied here.
            Try
                If TypeOf mainControl Is C1DataColumn Then
                    s = CType(mainControl, C1DataColumn).Caption
                    sKey = "Department"
                    sNew = resStr4ReplaceNew.GetString(sKey & applicationType)

                    If sNew <> "" Then
                        s = s.Replace(resStr4ReplaceNew.GetString(sKey), resStr4ReplaceNew.GetString(sKey & applicationType))
                    End If
                    sKey = "Section"
                    sNew = resStr4ReplaceNew.GetString(sKey & applicationType)

                    If sNew <> "" Then
                        s = s.Replace(resStr4ReplaceNew.GetString(sKey), resStr4ReplaceNew.GetString(sKey & applicationType))
                    End If
                    CType(mainControl, C1DataColumn).Caption = s
                End If
            Catch ex As Exception
            End Try
        Catch ex As Exception
            ' Logs failures that escape the two inner blocks, then continues on to the recursion.
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try


        ' Recursion by container type. The children are reference types, so the replacement
        ' happens on the objects themselves; copying each one into objTmp only satisfies the ByRef
        ' parameter.
        If TypeOf mainControl Is GroupBox Then
            For Each tControl In mainControl.Controls
                Dim objTmp As Object
                objTmp = tControl
                replaceStr4Control(objTmp)
                tControl = CType(objTmp, Control)
            Next
        ElseIf TypeOf mainControl Is TabControl OrElse TypeOf mainControl Is TabPage Then
            Dim objTmp As Object
            For Each tControl In mainControl.Controls
                objTmp = tControl
                replaceStr4Control(objTmp)
                tControl = CType(objTmp, Control)
            Next
        ElseIf TypeOf mainControl Is Form Then

            ' Each top-level control on the form is visited, and containers among them recurse
            ' further through the branches here.
            For Each tempCon In mainControl.Controls
                replaceStr4Control(tempCon)
            Next

        ElseIf TypeOf mainControl Is C1.Win.C1Command.C1MainMenu Then
            ' Menus, toolbars and command links are reached through their CommandLinks
            ' collections, so each link passes through the C1CommandLink handling above.
            Dim c As C1.Win.C1Command.C1MainMenu = mainControl
            For Each tempCon In c.CommandLinks
                replaceStr4Control(tempCon)
            Next
        ElseIf TypeOf mainControl Is C1.Win.C1Command.C1CommandMenu Then
            Dim c As C1.Win.C1Command.C1CommandMenu = mainControl
            For Each tempCon In c.CommandLinks
                replaceStr4Control(tempCon)
            Next
        ElseIf TypeOf mainControl Is C1CommandLinks Then
            For Each tempCon In mainControl
                replaceStr4Control(tempCon)
            Next
        ElseIf TypeOf mainControl Is C1CommandHolder Then
            ' Command holders skip the Text pass; only the commands in their Commands collection
            ' are visited.
            Dim c As C1CommandHolder = mainControl
            For Each tempCon In c.Commands
                replaceStr4Control(tempCon)
            Next
        ElseIf TypeOf mainControl Is C1.Win.C1Command.C1ToolBar Then
            Dim c As C1.Win.C1Command.C1ToolBar = mainControl
            For Each tempCon In c.CommandLinks
                replaceStr4Control(tempCon)
            Next
        ElseIf TypeOf mainControl Is C1.Win.C1Command.C1CommandDock Then
            Dim c As C1.Win.C1Command.C1CommandDock = mainControl
            For Each tempCon In c.Controls
                replaceStr4Control(tempCon)
            Next
        ElseIf TypeOf mainControl Is C1.Win.C1TrueDBGrid.C1TrueDBGrid Then
            ' Grid columns are visited so that each C1DataColumn has its Caption rewritten by the
            ' caption block above.
            Dim c As C1.Win.C1TrueDBGrid.C1TrueDBGrid = mainControl
            For Each tempCon In c.Columns
                replaceStr4Control(tempCon)
            Next

            For Each tempCon In c.Splits(0).DisplayColumns
                replaceStr4Control(tempCon)
            Next
        ElseIf TypeOf mainControl Is TreeView Then
            Dim tView As TreeView = mainControl
            ' Each node has its Text rewritten and then its own Nodes are visited, so the whole
            ' tree is covered depth-first.
            For Each tempCon In tView.Nodes
                replaceStr4Control(tempCon)
            Next

        ElseIf TypeOf mainControl Is TreeNode Then
            Dim tNode As TreeNode = mainControl
            For Each tempCon In tNode.Nodes
                replaceStr4Control(tempCon)
            Next


        ElseIf TypeOf mainControl Is C1.Win.C1Command.C1DockingTab Then
            ' Docking tabs are visited page by page, and each page then visits its own controls in
            ' the next branch.
            Dim tabc As C1.Win.C1Command.C1DockingTab = mainControl
            For Each tempG In tabc.TabPages
                replaceStr4Control(tempG)
            Next
        ElseIf TypeOf mainControl Is C1.Win.C1Command.C1DockingTabPage Then
            Dim tabc As C1.Win.C1Command.C1DockingTabPage = mainControl
            For Each tempCon In tabc.Controls
                replaceStr4Control(tempCon)
            Next

        End If


        Exit Sub
    End Sub
    Public Sub gDebugTime(Optional ByVal sn As String = " 1")

        Exit Sub

    End Sub
    ''' <summary>
    ''' Returns the f_Notes value of the system parameter row whose f_NO is 36. It returns "" when
    ''' no row exists or when any error occurs, and errors are logged through wgDebugWrite.
    ''' </summary>
    Function getBuidingCompanyName() As String
        Dim vcnSrc As New System.Data.Oledb.OleDbConnection(g_cnStrAcc)
        Dim vcmdSrc As System.Data.Oledb.OleDbCommand
        Dim vrdSrc As System.Data.Oledb.OleDbDataReader
        ' Preset so that the no-row and error paths both return an empty string.
        getBuidingCompanyName = ""

        Dim s = "SELECT * FROM t_a_SystemParam WHERE f_NO=" & 36
        Try
            ' A new connection is opened on every call, and the Finally block closes it whether or
            ' not the read succeeded.
            If vcnSrc.State <> ConnectionState.Open Then vcnSrc.Open()
            vcmdSrc = New System.Data.Oledb.OleDbCommand(s, vcnSrc)
            vrdSrc = vcmdSrc.ExecuteReader

            ' Only the first matching row is read.
            If vrdSrc.Read Then
                getBuidingCompanyName = wgTools.SetObjToStr(vrdSrc("f_Notes"))
            End If
            vrdSrc.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If vcnSrc.State <> ConnectionState.Closed Then vcnSrc.Close()
        End Try
    End Function

 End Module
