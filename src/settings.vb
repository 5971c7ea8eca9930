''' <summary>
''' Edits a two-level command tree whose top-level nodes are commands and whose children are their
''' replies, styled from Form1's colours and background. The constructor rebuilds the tree from the
''' pipe-separated text in My.Settings.cmds. CloseStuff writes it back in the same format, from
''' Button1 and whenever the form closes. Selecting a node restarts Timer1, whose tick opens the
''' label editor on the selection. Ctrl+N adds a custom command with one reply, and Delete removes a
''' selected top-level custom command.
''' </summary>
Public Class settings
    Public setting As String = Nothing

    ''' <summary>
    ''' Each new window starts from the command tree that CloseStuff saved, custom commands
    ''' included: a reply's line comes before its command's, whose Name starts "cmd" or "custom".
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' With no saved text, the tree keeps the nodes the designer gave it.
        If My.Settings.cmds = "" Then Exit Sub
        Dim replies As New List(Of TreeNode)
        TreeView1.Nodes.Clear()
        For Each line As String In Split(My.Settings.cmds, vbNewLine)
            ' The limit of 2 splits only at the first pipe, so a node's text may itself contain
            ' "|".
            Dim item() As String = Split(line, "|", 2)
            ' A line with no pipe is skipped, such as the empty one after the final newline that
            ' CloseStuff writes.
            If UBound(item) = 0 Then Continue For
            Dim node As New TreeNode(item(1))
            node.Name = item(0)
            ' Replies are held until their command line arrives, then attached to it in file
            ' order, and the list is emptied for the next command.
            If node.Name Like "cmd*" Or node.Name Like "custom*" Then
                node.Nodes.AddRange(replies.ToArray())
                TreeView1.Nodes.Add(node)
                replies.Clear()
            Else
                replies.Add(node)
            End If
        Next
    End Sub
    Private Sub settings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseStuff()
    End Sub

    Private Sub settings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackgroundImage = Form1.TableLayoutPanel1.BackgroundImage
        TabPage1.BackgroundImage = Form1.TableLayoutPanel1.BackgroundImage

        TabPage1.BackColor = Form1.TableLayoutPanel1.BackColor

        TabPage1.BackgroundImageLayout = Form1.TableLayoutPanel1.BackgroundImageLayout

        TreeView1.ExpandAll()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
        Timer1.Enabled = False
        Label1.ForeColor = Form1.TreeView1.ForeColor
        Label2.ForeColor = Form1.TreeView1.ForeColor
        triga.ForeColor = Form1.TreeView1.ForeColor
        trigd.ForeColor = Form1.TreeView1.ForeColor
        Label3.ForeColor = Form1.TreeView1.ForeColor
        TreeView1.ForeColor = Form1.TreeView1.ForeColor
        TreeView1.BackColor = Form1.TreeView1.BackColor
    End Sub

    Private Sub TreeView1_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles TreeView1.AfterLabelEdit


    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' Turning the timer off and on restarts its interval, so the editor opens one interval
        ' after the latest selection rather than an earlier one.
        Timer1.Enabled = False
        Timer1.Enabled = True
        TreeView1.ShowLines = True
    End Sub

    ''' <summary>
    ''' Returns the first node whose Name equals text, checking each command's replies before the
    ''' command itself, or Nothing if none matches; only the two tree levels are searched.
    ''' </summary>
    Function CS(ByVal text As String) As TreeNode
        Dim x As Integer
        Dim y As Integer
        For x = 0 To TreeView1.Nodes.Count - 1
            For y = 0 To TreeView1.Nodes(x).Nodes.Count - 1
                If TreeView1.Nodes(x).Nodes(y).Name = text Then
                    Return TreeView1.Nodes(x).Nodes(y)
                End If
            Next y
            If TreeView1.Nodes(x).Name = text Then
                Return TreeView1.Nodes(x)
            End If
        Next x
        Return Nothing
    End Function
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        TreeView1.SelectedNode.BeginEdit()
        ' Stopping the timer here makes each selection open the editor only once.
        Timer1.Enabled = False

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        help.Show()
        help.RichTextBox1.Rtf = My.Resources.cmds
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CloseStuff()
        ' Close raises FormClosing, which runs CloseStuff again and saves the same text a second
        ' time.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Serialises the tree into the format the constructor reads, one Name|Text line per node, each
    ''' ending in vbNewLine. For a command cmd1 "Hello" with reply r1 "hi", it writes "r1|hi" then
    ''' "cmd1|Hello". Nodes deeper than the replies are not saved.
    ''' </summary>
    Sub CloseStuff()
        setting = ""
        Dim x, y As Integer
        For x = 0 To TreeView1.Nodes.Count - 1
            For y = 0 To TreeView1.Nodes(x).Nodes.Count - 1

                setting = setting & TreeView1.Nodes(x).Nodes(y).Name & "|" & TreeView1.Nodes(x).Nodes(y).Text & vbNewLine
            Next y
            setting = setting & TreeView1.Nodes(x).Name & "|" & TreeView1.Nodes(x).Text & vbNewLine
        Next x
        My.Settings.cmds = setting
        My.Settings.Save()
    End Sub

    Private Sub TreeView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TreeView1.KeyDown
        Dim node As TreeNode
        If e.KeyCode = Keys.N Then

            If e.Control = True Then
                node = New TreeNode()
                ' The number starts at the current top-level count and rises past the names in use.
                ' With the 23 built-in commands, the first new one is "custom23".
                Dim number As Integer = TreeView1.Nodes.Count
                ' ContainsKey checks only top-level names, so the new name differs from every
                ' existing command's name.
                Do While TreeView1.Nodes.ContainsKey("custom" & number)
                    number += 1
                Loop
                node.Name = "custom" & number
                node.Text = "NewCommand" & number
                node.Nodes.Add("new command chatsend")
                If node.Name <> "" Then
                    TreeView1.Nodes.Add(node)
                End If
                TreeView1.SelectedNode = node
                node.Expand()
            End If
        ElseIf e.KeyCode = Keys.Delete Then
            ' A child node's FullPath contains "\", so only top-level commands can be deleted, and of
            ' those only the custom ones, since parse looks up every built-in command.
            If TreeView1.SelectedNode IsNot Nothing AndAlso InStr(TreeView1.SelectedNode.FullPath, "\") = 0 AndAlso TreeView1.SelectedNode.Name Like "custom*" Then
                TreeView1.SelectedNode.Remove()
            End If

        End If
    End Sub
End Class
