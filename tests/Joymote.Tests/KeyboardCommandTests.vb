Imports System.Linq

Public Class KeyboardCommandTests

    Private Shared Function Codes(ParamArray codeList() As Keyboard_Command.CommandCode) As List(Of Keyboard_Command.CommandCode)
        Return New List(Of Keyboard_Command.CommandCode)(codeList)
    End Function

    ''' <summary>
    ''' One keyboard event per code, in order, pressing or releasing as the code says,
    ''' whichever list it comes from.
    ''' </summary>
    <Fact>
    Public Sub InputArraysFollowTheCodes()
        Dim down = Keyboard_Command.CommandsToInputArray(True, Codes(
            New Keyboard_Command.CommandCode(Keys.ShiftKey, True),
            New Keyboard_Command.CommandCode(Keys.A, True),
            New Keyboard_Command.CommandCode(Keys.A, False)))
        Dim up = Keyboard_Command.CommandsToInputArray(False, Codes(
            New Keyboard_Command.CommandCode(Keys.Tab, True)))

        Assert.Equal(3, down.Length)
        Assert.All(down, Sub(i) Assert.Equal(1, i.dwType))
        Assert.Equal({16, 65, 65}, down.Select(Function(i) CInt(i.mkhi.ki.wVk)))
        Assert.Equal({0, 0, KEYEVENTF_KEYUP}, down.Select(Function(i) i.mkhi.ki.dwFlags))
        Assert.Equal(9, CInt(up.Single().mkhi.ki.wVk))
        Assert.Equal(0, up.Single().mkhi.ki.dwFlags)
        Assert.Empty(Keyboard_Command.CommandsToInputArray(False, Codes()))
    End Sub

    ''' <summary>
    ''' A keyboard command saved and loaded by the TreeView keeps its button, codes and
    ''' repeat, and gets its event arrays back.
    ''' </summary>
    <Fact>
    Public Sub KeyboardCommandSurvivesSaveAndLoad()
        Dim cmd As New Keyboard_Command With {.ExecuteButton = New ButtonData(3, 0),
            .ButtonDownCode = Codes(New Keyboard_Command.CommandCode(Keys.Left, True)),
            .ButtonUpCode = Codes(New Keyboard_Command.CommandCode(Keys.Left, False),
                                  New Keyboard_Command.CommandCode(Keys.Menu, True))}
        cmd.Repeat.isEnabled = True
        cmd.Repeat.Value = 250
        Dim list As New CommandList With {.Name = "Keys"}
        list.Commands.Add(cmd)
        Dim tree As New Joymote.TreeView
        tree.Nodes.Add(New TreeNode("Keys") With {.Tag = list})
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

        Assert.True(tree.SaveToXml(folder, "conf.xml"))
        Dim loadedTree As New Joymote.TreeView
        Assert.True(loadedTree.LoadFromXml(Path.Combine(folder, "conf.xml")))
        Directory.Delete(folder, True)

        Dim loaded As Keyboard_Command = CType(loadedTree.Nodes(0).Tag, CommandList).Commands.Single()
        Assert.Equal(3, loaded.ExecuteButton.Button)
        Assert.True(loaded.Repeat.isEnabled)
        Assert.Equal(250, loaded.Repeat.Value)
        Assert.Equal({"Left down"}, loaded.ButtonDownCode.Select(Function(c) c.ToString))
        Assert.Equal({"Left up", "Menu down"}, loaded.ButtonUpCode.Select(Function(c) c.ToString))
        Assert.Equal(CShort(Keys.Left), loaded.ButtonDownCommand.Single().mkhi.ki.wVk)
        Assert.Equal({KEYEVENTF_KEYUP, 0}, loaded.ButtonUpCommand.Select(Function(i) i.mkhi.ki.dwFlags))
    End Sub

    ''' <summary>
    ''' Selecting a key in one list clears the other list's selection, and the move buttons
    ''' then act on the new selection.
    ''' </summary>
    <Fact>
    Public Sub SelectingInOneKeyListLeavesTheMoveButtonsToIt()
        Dim f As New frmCommand(Nothing, New List(Of ICommands))
        f.Show()
        f.lstButtonDown.Items.AddRange({New Keyboard_Command.CommandCode(Keys.A, True),
                                        New Keyboard_Command.CommandCode(Keys.A, False)})
        f.lstButtonUp.Items.Add(New Keyboard_Command.CommandCode(Keys.B, True))
        f.lstButtonUp.SelectedIndex = 0
        f.lstButtonDown.SelectedIndex = 0
        Dim upSelection As Object = f.lstButtonUp.SelectedItem, moveDown As Boolean = f.btnMoveDown.Enabled
        f.Close()

        Assert.Null(upSelection)
        Assert.True(moveDown)
    End Sub

    ''' <summary>
    ''' The Mouse tab chosen without a click, as the keyboard does, resizes the form and
    ''' refuses OK until a mouse action is chosen.
    ''' </summary>
    <Fact>
    Public Sub MouseTabChosenByKeyboardNeedsAnAction()
        Dim cmd As New Keyboard_Command With {.ExecuteButton = New ButtonData(1, 0),
            .ButtonDownCode = Codes(New Keyboard_Command.CommandCode(Keys.A, True))}
        cmd.Repeat.Value = 250
        Dim f As New frmCommand(cmd, New List(Of ICommands) From {cmd})
        f.Show()
        Dim okOnKeyboard As Boolean = f.btnOK.Enabled
        f.tabCommands.SelectedIndex = ICommands.eCommandTypes.Mouse
        Dim okOnMouse As Boolean = f.btnOK.Enabled, height As Integer = f.Height
        f.Close()

        Assert.True(okOnKeyboard)
        Assert.False(okOnMouse)
        Assert.Equal(352, height)
    End Sub
End Class
