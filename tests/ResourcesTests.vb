Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Resources
Imports System.Text.RegularExpressions

' The form resources (.resx) and My.Resources embedded in the built program: every key a designer file reads resolves.
Public Class ResourcesTests

    Private Shared ReadOnly Program As Assembly = Assembly.Load("BluePOSM")

    Private Shared Function SourceFiles() As String()
        Dim d = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' Walks up from the test's output directory until a parent holds src/BluePOSM.vbproj; if
        ' no ancestor has it, d becomes Nothing and the loop throws.
        Do Until File.Exists(Path.Combine(d.FullName, "src", "BluePOSM.vbproj"))
            d = d.Parent
        Loop
        Return Directory.GetFiles(Path.Combine(d.FullName, "src"), "*.vb", SearchOption.AllDirectories)
    End Function

    <Fact>
    Public Sub Every_key_a_designer_file_reads_resolves_with_its_type()
        Dim forms = 0, wrong As New List(Of String)
        For Each f In SourceFiles().Where(Function(x) x.EndsWith(".designer.vb", StringComparison.OrdinalIgnoreCase))
            Dim code = File.ReadAllText(f)
            ' Only designer files that construct a ComponentResourceManager from GetType(X) count,
            ' and X supplies the class part of the manifest name.
            Dim cls = Regex.Match(code, "ComponentResourceManager\(GetType\((\w+)\)\)")
            If Not cls.Success Then Continue For
            forms += 1
            ' the manifest name is the class's full name: RootNamespace + Namespace, or the Global namespace alone
            Dim ns = Regex.Match(code, "^\s*Namespace\s+(\S+)", RegexOptions.Multiline).Groups(1).Value
            ' Worked cases: no Namespace line gives "BluePOSM"; "Global.Sales" loses its
            ' seven-character prefix and gives "Sales"; "Sales" gives "BluePOSM.Sales".
            ns = If(ns = "", "BluePOSM", If(ns.StartsWith("Global."), ns.Substring(7), "BluePOSM." & ns))
            Dim rm As New ResourceManager(ns & "." & cls.Groups(1).Value, Program)
            ' Only keys written as string literals inside resources.GetObject or
            ' resources.GetString calls are checked.
            For Each m As Match In Regex.Matches(code, "resources\.(?:GetObject|GetString)\(""([^""]+)""\)")
                Dim key = m.Groups(1).Value, o As Object = Nothing
                Try
                    ' A missing manifest leaves o as Nothing, so every key of that form is
                    ' reported instead of the test stopping at the first form.
                    o = rm.GetObject(key, CultureInfo.InvariantCulture)
                Catch ex As MissingManifestResourceException
                End Try
                ' Tested in order: "$this.Icon" must be an Icon, any key containing ".Image" must
                ' be an Image, a ".Text" suffix must be a String, and any other key must simply be
                ' present.
                Dim ok = If(key = "$this.Icon", TypeOf o Is Icon, If(key.Contains(".Image"), TypeOf o Is Image,
                         If(key.EndsWith(".Text"), TypeOf o Is String, o IsNot Nothing)))
                If Not ok Then wrong.Add(Path.GetFileName(f) & ": " & key)
            Next
        Next
        ' The floor keeps the test from passing with nothing checked if the regex stops matching
        ' designer files.
        Assert.True(forms >= 136, forms & " designer files read resources")
        Assert.Empty(wrong)
    End Sub

    <Fact>
    Public Sub Every_My_Resources_image_the_code_names_is_there_in_the_size_of_its_name()
        Dim rm As New ResourceManager("BluePOSM.Resources", Program)
        ' Gathers the distinct names written as My.Resources.X or My.Resources.Resources.X across
        ' all source files.
        Dim names = SourceFiles().SelectMany(Function(f) Regex.Matches(File.ReadAllText(f), "My\.Resources\.(?:Resources\.)?(\w+)").Cast(Of Match)()) _
                                 .Select(Function(m) m.Groups(1).Value).Distinct().ToList()
        ' A known name must be found, which shows the scan itself worked.
        Assert.Contains("img_bluepos_logo_300_x_100", names)
        For Each n In names
            Dim img = TryCast(rm.GetObject(n, CultureInfo.InvariantCulture), Image)
            Assert.True(img IsNot Nothing, n)
            ' For "img_bluepos_logo_300_x_100" the groups give "300x100", which must equal the
            ' image's Width and Height.
            Dim size = Regex.Match(n, "_(\d+)_x_(\d+)$")
            If size.Success Then Assert.Equal(size.Groups(1).Value & "x" & size.Groups(2).Value, img.Width & "x" & img.Height)
        Next
    End Sub

    ''' <summary>True when the type's InitializeComponent builds a ComponentResourceManager, i.e. its designer reads resources.</summary>
    Private Shared Function ReadsResources(t As Type) As Boolean
        ' DeclaredOnly means an InitializeComponent inherited from a base form does not count for
        ' the derived type.
        Dim ic = t.GetMethod("InitializeComponent", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.DeclaredOnly)
        ' A type without the method or a body yields an empty array, so the loop does nothing and
        ' the result is False.
        Dim il = If(ic?.GetMethodBody()?.GetILAsByteArray(), New Byte() {})
        ' Stops five bytes short so the four token bytes after the opcode stay inside the array;
        ' with 10 bytes, i reaches 5 and reads bytes 6 to 9.
        For i = 0 To il.Length - 5
            If il(i) <> &H73 Then Continue For ' newobj
            Try
                ' The scan goes byte by byte, so 0x73 can fall inside another instruction's
                ' operand; such bytes don't resolve to a method, and the ArgumentException is
                ' ignored.
                If t.Module.ResolveMethod(BitConverter.ToInt32(il, i + 1)).DeclaringType Is GetType(System.ComponentModel.ComponentResourceManager) Then Return True
            Catch ex As ArgumentException
            End Try
        Next
        Return False
    End Function

    <Fact>
    Public Sub Every_form_whose_designer_reads_resources_is_built_behind_the_licence_check_without_an_error()
        StartProgramBehindLicence()
        Dim log = Path.Combine(app_directory, "log", "bcerr_v_5_3_1.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(log))
        ' current holds the type being built so the dialog handler can name it in its failure.
        Dim current = "", failures As New List(Of String), built = 0
        ' a window that a constructor opens (a message of its error) is noted and closed
        Using OnDialogs(Sub(f)
                            Dim l = f.Controls.Find("lbl_message", True)
                            failures.Add(current & " opened " & f.GetType().Name & ": " & If(l.Length > 0, l(0).Text, f.Text))
                            f.DialogResult = DialogResult.Cancel
                        End Sub)
            For Each t In Program.GetTypes().Where(Function(x) GetType(Control).IsAssignableFrom(x) AndAlso Not x.IsAbstract AndAlso ReadsResources(x))
                current = t.Name
                ' the constructor with the fewest parameters, given plain values of their types
                Dim c = t.GetConstructors().OrderBy(Function(x) x.GetParameters().Length).First()
                Dim args = c.GetParameters().Select(Function(p) As Object
                                                        Dim pt = p.ParameterType
                                                        If pt Is GetType(String) Then Return ""
                                                        If pt Is GetType(Date) Then Return Today
                                                        If pt.IsEnum OrElse pt Is GetType(Boolean) Then Return Activator.CreateInstance(pt)
                                                        ' Numeric primitives and Decimal all receive 10,
                                                        ' converted to the parameter's type.
                                                        If pt.IsPrimitive OrElse pt Is GetType(Decimal) Then Return Convert.ChangeType(10, pt)
                                                        ' Any other type gets a new instance when it has a
                                                        ' parameterless constructor, otherwise Nothing.
                                                        Return If(pt.GetConstructor(Type.EmptyTypes) IsNot Nothing, Activator.CreateInstance(pt), Nothing)
                                                    End Function).ToArray()
                ' The log length is recorded before construction so only text appended by this
                ' constructor is blamed on it.
                Dim logged = If(File.Exists(log), New FileInfo(log).Length, 0)
                Try
                    CType(c.Invoke(args), Control).Dispose()
                    built += 1
                Catch ex As TargetInvocationException
                    failures.Add(t.Name & ": " & ex.InnerException.Message)
                End Try
                If File.Exists(log) AndAlso New FileInfo(log).Length > logged Then
                    ' Of the newly appended text split into lines, the first two are skipped and
                    ' the third is reported.
                    failures.Add(t.Name & " logged: " & File.ReadAllText(log).Substring(CInt(logged)).Trim().Split(CChar(vbLf)).Skip(2).FirstOrDefault())
                End If
            Next
        End Using
        Assert.Empty(failures)
        ' The count floor catches ReadsResources or the type filter silently matching too few
        ' forms.
        Assert.True(built >= 136, built & " forms built")
    End Sub

End Class
