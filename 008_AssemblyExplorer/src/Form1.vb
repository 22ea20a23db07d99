''' <summary>
''' Window that loads a .NET assembly from disk through reflection and lets the user browse its
''' types. Opening a file stores the assembly in loadedAssembly, fills listBox1 with its types and
''' selects the first one. That selection fires the selection handler, which rebuilds treeView1 with
''' fixed category nodes for the chosen type. loadedAssembly is the only state shared between
''' handlers, and the assembly info command needs a successful open first. The other menu handlers
''' close the window, show an about box, or report runtime, machine and uptime details.
''' </summary>
Public Class Form1

    Private loadedAssembly As Reflection.Assembly = Nothing

    Private Sub exitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exitToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub aboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aboutToolStripMenuItem.Click
        MessageBox.Show(".NET Assembly Explorer (version " + Application.ProductVersion + " VB)  " + vbNewLine + "(c) Adam Kowalczyk 2004-2012" + _
                        vbNewLine + vbNewLine + "Newest version can be downloaded from" + vbNewLine + _
                        "http://www.downloads.example/assemblyexplorer/", ".NET Assembly Explorer")
    End Sub

    Private Sub openAnAssemblyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles openAnAssemblyToolStripMenuItem.Click
        If openFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' LoadFrom loads the file into the running process. Replacing loadedAssembly on a
                ' later open does not unload the earlier assembly. If a later step throws,
                ' loadedAssembly and the status text already describe the new file, while the list
                ' may have been cleared.
                loadedAssembly = Reflection.Assembly.LoadFrom(openFileDialog1.FileName)
                toolStripStatusLabel1.Text = loadedAssembly.ToString
                Me.Text = ".NET Assembly Explorer - " + loadedAssembly.Location
                listBox1.Items.Clear()
                ' The list holds the Type objects themselves and displays their ToString text. The
                ' selection handler casts the selected item back to Type.
                listBox1.Items.AddRange(loadedAssembly.GetTypes())
                ' Setting the index raises SelectedIndexChanged, which builds the tree for the
                ' first type without a click.
                listBox1.SelectedIndex = 0
                assemblyInfoToolStripMenuItem.Enabled = True
            Catch exc As Exception
                MessageBox.Show("Error: " + exc.Message)
            End Try
        End If
    End Sub

    Private Sub listBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listBox1.SelectedIndexChanged

        ' Clearing the list for another assembly leaves no type selected.
        If listBox1.SelectedIndex < 0 Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
            ' Safe to cast because the open handler only ever adds Type objects to the list.
            Dim t As Type = DirectCast(listBox1.SelectedItem, Type)

            ' Between BeginUpdate and EndUpdate the tree does not repaint. The Finally block ends
            ' the update even when reading a member throws.
            treeView1.BeginUpdate()
            treeView1.Nodes.Clear()

            ' info
            treeView1.Nodes.Add(New TreeNode("Info"))
            ' The categories are reached by position, Nodes(0) to Nodes(7). Each category node
            ' must be added in this order right after Clear, or children land under the wrong
            ' heading.
            treeView1.Nodes(0).Nodes.Add(New TreeNode("Name: " + t.FullName))
            treeView1.Nodes(0).Nodes.Add(New TreeNode("Assembly: " + t.Assembly.ToString))
            treeView1.Nodes(0).Nodes.Add(New TreeNode("Attributes: " & t.Attributes))
            treeView1.Nodes(0).Nodes.Add(New TreeNode("Scope: " + If(t.IsPublic, "public", "not public")))
            treeView1.Nodes(0).Nodes.Add(New TreeNode("Class: " & t.IsClass))


            ' fields
            treeView1.Nodes.Add(New TreeNode("Fields"))
            ' Without binding flags, GetFields, GetConstructors, GetMethods, GetProperties and
            ' GetEvents return only public members. Both instance and static members are included.
            Dim fields As Reflection.FieldInfo() = t.GetFields()
            For Each f As Reflection.FieldInfo In fields
                treeView1.Nodes(1).Nodes.Add(If(f.IsStatic, "static", "") + "  " + f.FieldType.ToString + "  " + f.Name)
            Next

            ' constructors
            treeView1.Nodes.Add(New TreeNode("Constructors"))
            Dim constructors As Reflection.ConstructorInfo() = t.GetConstructors()
            For Each c As Reflection.ConstructorInfo In constructors
                Dim s As String = ""
                Dim pars As Reflection.ParameterInfo() = c.GetParameters()
                For Each p As Reflection.ParameterInfo In pars
                    ' Each parameter ends with a comma, and the trailing one is trimmed below. For
                    ' parameters (Int32 x, Int32 y) on type Point, the node reads
                    ' "Point(System.Int32 x,System.Int32 y)".
                    s &= p.ParameterType.ToString + " " + p.Name + ","
                Next
                ' A constructor with no parameters leaves s empty. Skipping Substring here avoids
                ' a length of -1.
                If s.Length > 0 Then
                    s = s.Substring(0, s.Length - 1)
                End If
                treeView1.Nodes(2).Nodes.Add(t.Name + "(" + s + ")")
            Next

            ' methods
            treeView1.Nodes.Add(New TreeNode("Methods"))
            Dim methods As Reflection.MethodInfo() = t.GetMethods()
            For Each m As Reflection.MethodInfo In methods
                ' GetBaseDefinition returns the method as first declared up the hierarchy. An
                ' override is therefore listed with the signature of the declaration it overrides.
                treeView1.Nodes(3).Nodes.Add(If(m.IsStatic, "  static", "") + "  " + _
                    m.GetBaseDefinition.ToString)
            Next

            ' properties
            treeView1.Nodes.Add(New TreeNode("Properties"))
            Dim properties As Reflection.PropertyInfo() = t.GetProperties()
            For Each p As Reflection.PropertyInfo In properties
                ' Accessor flags are shown in braces. A read-only property gives "{get; }" and a
                ' read-write one gives "{get; set;}".
                treeView1.Nodes(4).Nodes.Add(p.PropertyType.ToString + "  " + p.Name + _
                ",   {" + If(p.CanRead, "get; ", "") + If(p.CanWrite, "set;", "") + "}")
            Next

            ' events
            treeView1.Nodes.Add(New TreeNode("Events"))
            Dim events As Reflection.EventInfo() = t.GetEvents()
            For Each e2 As Reflection.EventInfo In events
                treeView1.Nodes(5).Nodes.Add(e2.EventHandlerType.ToString + "  " + e2.Name)
            Next

            ' interfaces
            treeView1.Nodes.Add(New TreeNode("Interfaces"))
            Dim interfaces As Type() = t.GetInterfaces()
            For Each t2 As Type In interfaces
                treeView1.Nodes(6).Nodes.Add(t2.Name)
            Next

            ' nested types
            treeView1.Nodes.Add(New TreeNode("Nested Types"))
            Dim nested As Type() = t.GetNestedTypes()
            For Each t2 As Type In nested
                treeView1.Nodes(7).Nodes.Add(t2.Name)
            Next
        Catch exc As Exception
            ' A member whose type can't be loaded: the tree shows what was read before it.
            MessageBox.Show("Error: " + exc.Message)
        Finally
            ' finish
            treeView1.EndUpdate()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub nETInfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nETInfoToolStripMenuItem.Click
        Dim s As String = ""
        s &= "Operating system version: " + Environment.OSVersion.ToString
        s &= vbNewLine + ".NET Framework version: " + Environment.Version.ToString
        s &= vbNewLine + vbNewLine + "Computer name: " + Environment.MachineName
        s &= vbNewLine + "User name: " + Environment.UserName
        s &= vbNewLine + vbNewLine + "Windows directory: " + Environment.GetEnvironmentVariable("windir")
        s &= vbNewLine + "System directory: " + Environment.SystemDirectory

        Dim msecsInSecond As Integer = 1000
        Dim msecsInMinute As Integer = 60 * msecsInSecond
        Dim msecsInHour As Integer = 60 * msecsInMinute
        Dim msecsInDay As Integer = 24 * msecsInHour

        ' TickCount is a signed 32-bit count of milliseconds since system start, read as unsigned so
        ' that it counts on past 24.9 days. Example: 90061000 ms gives 1 day, 1 h, 1 min, 1 s.
        Dim i As Long = Environment.TickCount() And &HFFFFFFFFL
        ' Integer division takes whole units from largest to smallest, and Mod keeps the
        ' remainder. With 90061000, dividing by 86400000 gives 1 day and leaves 3661000. Dividing
        ' that by 3600000 gives 1 h and leaves 61000.
        Dim days As Integer = i \ msecsInDay
        i = i Mod msecsInDay
        Dim hours As Integer = i \ msecsInHour
        i = i Mod msecsInHour
        Dim minutes As Integer = i \ msecsInMinute
        i = i Mod msecsInMinute
        Dim seconds As Integer = i \ msecsInSecond


        s &= vbNewLine + "Duration of current Windows session: " + CStr(days) + " dni, " + _
            CStr(hours) + " h, " + CStr(minutes) + " min, " + CStr(seconds) + " s"

        MessageBox.Show(s, ".NET Framework informations")
    End Sub

    Private Sub assemblyInfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles assemblyInfoToolStripMenuItem.Click
        ' loadedAssembly stays Nothing until an open succeeds, so this check covers a call made
        ' before any load.
        If loadedAssembly Is Nothing Then
            MessageBox.Show("Choose the assembly first", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim s As String = ""
            s &= "Name:   " + loadedAssembly.FullName + vbNewLine
            s &= "File:   " + loadedAssembly.Location + vbNewLine
            ' EntryPoint is Nothing for an assembly without a startup method, such as a class
            ' library.
            s &= "Entry point:   " + If(loadedAssembly.EntryPoint IsNot Nothing, loadedAssembly.EntryPoint.ToString, "none") + vbNewLine
            s &= "Version:   " + loadedAssembly.ImageRuntimeVersion + vbNewLine
            MessageBox.Show(s, "Assembly info")
        End If

    End Sub

End Class
