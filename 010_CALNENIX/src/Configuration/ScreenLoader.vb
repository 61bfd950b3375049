Imports System.IO
Imports System.Reflection
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml
Imports System.Xml.Xsl
Imports CALNENIX.Enumerations
Imports CALNENIX.Enumerations.Configuration
Imports CALNENIX.Exceptions

Namespace Configuration

    ''' <summary>
    ''' Provides services to load a screen configuration.
    ''' </summary>
    Public Class ScreenLoader
        Inherits Loader

        ''' <summary>
        ''' Creates a new instance of <c>ScreenLoader</c>.
        ''' </summary>
        Public Sub New()
            ' Screen definitions are layered across sources. Caption replacement stays off because
            ' it is a test-only switch.
            _CanLayer = True
            _TranslateCaptions = False
        End Sub

        ''' <summary>
        ''' Loads a <c>Screen</c> configuration and layers it when required.
        ''' </summary>
        ''' <param name="ScreenName">The filename of the screen to load.</param>
        ''' <param name="Type">The type of screen to load.</param>
        ''' <param name="MustLoadFromAssembly">Indicates whether the form must be loaded from the assembly or not.</param>
        ''' <returns>The screen after it has been layered and set up to be rendered or in designer mode.</returns>
        Public Overridable Function LoadScreen(ByVal ScreenName As String, ByVal Type As CALNENIX.Enumerations.Configuration.FormType, ByVal MustLoadFromAssembly As Boolean) As ScreenObject
            Dim FoundElement As XmlNode = Nothing
            Dim SourceFormFilePath As String
            Dim FoundTasksElement As XmlNode = Nothing
            Dim FolderReader As FolderReader
            Dim LoadedScreen As ScreenObject
            FolderReader = New FolderReader
            LoadedScreen = Nothing
            SourceFormFilePath = String.Empty
            Dim FormLayer As String = String.Empty
            ' Sources are walked from last to first, so the form comes from the highest-indexed
            ' source that has it. Lower sources are only visited while the form or its tasks are
            ' still missing.
            For i As Integer = Sources.Count - 1 To 0 Step -1
                Dim Source As Source
                Source = CType(Sources(i), Source)
                Try
                    Select Case Manager.Instance.DesignEnvironment
                        Case DesignEnvironment.CustomDevelopment
                            'QA sometimes needs to run UI tests from a designer, to test newly added screens
                            ' that do not yet exist as an assembly. If the current screen is in a sandbox source,
                            ' it is loaded from the source files. Otherwise it is loaded from the assembly.
                            If Not MustLoadFromAssembly Then
                                ' AndAlso binds tighter than OrElse, so this reads as (WinForm and
                                ' Sandbox) or (WebForm and WebSandbox).
                                If Type = FormType.WinForm AndAlso Source.Layer = ConfigurationLayerType.Sandbox OrElse
                                    Type = FormType.WebForm AndAlso Source.Layer = ConfigurationLayerType.WebSandbox Then

                                    'When screens are required from Sandbox sources, load from service.
                                    If FoundElement Is Nothing Then
                                        ' The first sandbox hit wins, and sources visited later
                                        ' cannot replace it.
                                        FoundElement = FolderReader.Read(Source, ScreenName, Nothing)
                                        SourceFormFilePath = Source.URI.LocalPath
                                        FormLayer = Source.Layer.ToString()
                                    End If

                                    'The tasks file is a part of the source service and is not embedded in the dll.
                                    'If the tasks are not yet loaded.
                                    If FoundTasksElement Is Nothing Then
                                        'Load from service.
                                        FoundTasksElement = FolderReader.Read(Source, Path.ChangeExtension(ScreenName, "tasks"), Nothing)
                                    End If
                                End If
                            End If
                            'If we need to load it from an assembly.
                            If FoundElement Is Nothing AndAlso (Source.Layer = ConfigurationLayerType.Custom OrElse Source.Layer = ConfigurationLayerType.Base) Then
                                'Load from assembly.
                                Dim AssemblyReader = New AssemblyReader()
                                ' Assembly loading is used only for Custom and Base layers, and
                                ' only when no sandbox file was found. A non-Nothing result ends
                                ' the loop.
                                LoadedScreen = AssemblyReader.Read(Source, ScreenName)
                                FormLayer = Source.Layer.ToString()
                            End If
                        Case DesignEnvironment.WebServer
                            'When the webserver is being used, a form should always be loaded from assembly (through AssemblyReader.vb)
                            'except when a Unit Test is happening, more logic is needed.
                            If Not MustLoadFromAssembly Then
                                'If we need to load it from a UnitTest dll.. then load like a normal form
                                'Load from service.
                                If FoundElement Is Nothing Then
                                    ' Path and layer are recorded only when the file exists in
                                    ' this source.
                                    FoundElement = FolderReader.Read(Source, ScreenName, Nothing)
                                    If FoundElement IsNot Nothing Then
                                        SourceFormFilePath = Source.URI.LocalPath
                                        FormLayer = Source.Layer.ToString()
                                    End If
                                End If

                                'The tasks file is a part of the source service and is not embedded in the dll.
                                'If the tasks are not yet loaded.
                                If FoundTasksElement Is Nothing Then
                                    'Load from service.
                                    FoundTasksElement = FolderReader.Read(Source, Path.ChangeExtension(ScreenName, "tasks"), Nothing)
                                End If
                            Else
                                Dim AssemblyReader = New AssemblyReader()
                                ' In this mode FoundElement stays Nothing and no tasks are read,
                                ' so the loop stops at the first source whose assembly yields the
                                ' screen.
                                LoadedScreen = AssemblyReader.Read(Source, ScreenName)
                                'The Form's path configuration is kept in memory. This information will be used to track the property changes
                                FormLayer = Source.Layer.ToString()
                                If LoadedScreen IsNot Nothing Then
                                    LoadedScreen.FormPath = Source.URI.LocalPath
                                End If
                            End If
                        Case Else '  DesignEnvironment.Normal
                            'Load from service.
                            If FoundElement Is Nothing Then
                                FoundElement = FolderReader.Read(Source, ScreenName, Nothing)
                                If FoundElement IsNot Nothing Then
                                    SourceFormFilePath = Source.URI.LocalPath
                                    FormLayer = Source.Layer.ToString()
                                End If
                            End If
                            'If the tasks are not yet loaded.
                            If FoundTasksElement Is Nothing Then
                                'Load from service.
                                FoundTasksElement = FolderReader.Read(Source, Path.ChangeExtension(ScreenName, "tasks"), Nothing)
                            End If
                    End Select
                Catch ex As Exception
                    ' Any read failure is fatal and aborts the search, so the remaining sources
                    ' are not tried.
                    Throw New CalnenixException(
                        [String].Format("Error reading {0} from source {1} ({2}) of type {3}.",
                                        ScreenName, Source.Name, Source.URI, Source.Type.ToString()), ex,
                        CALNENIXExceptionSeverityLevel.Fatal)
                End Try

                'If the form and the tasks are found, stop.
                If FoundElement IsNot Nothing AndAlso FoundTasksElement IsNot Nothing Then
                    ' If the form exists but no source has a tasks file, the loop runs through
                    ' every source before ending.
                    Exit For
                End If

                'If in a form was found from the assembly, stop.
                If LoadedScreen IsNot Nothing Then
                    Exit For
                End If
            Next
            ' A form and an assembly result are never both set, because the assembly reader runs
            ' only while FoundElement is Nothing or in a branch that never reads files.
            If FoundElement IsNot Nothing Then
                ' Bindings, pages and generated names are produced before tasks are attached, so a
                ' tasks file can target a generated name such as TextBox1.
                OnAfterLoad(DirectCast(FoundElement, XmlElement))
                'The tasks file is a part of the source service and is not embedded in the dll.
                If FoundTasksElement IsNot Nothing Then
                    AddTasksToFormXML(DirectCast(FoundTasksElement, XmlElement), DirectCast(FoundElement, XmlElement))
                End If
                LoadedScreen = New ScreenObject()
                LoadedScreen.FormPath = SourceFormFilePath
                LoadedScreen.ScreenDefinition = FoundElement
                LoadedScreen.IsLoadedFromAssembly = False
            End If

            If LoadedScreen IsNot Nothing Then
                ' Both attributes go on every loaded screen, whether it came from files or an
                ' assembly. FormLayer holds the layer of the source the screen came from.
                AddFormLayerToXML(LoadedScreen.ScreenDefinition, "FormLayer", FormLayer)
                AddFormLayerToXML(LoadedScreen.ScreenDefinition, "OpenCommand", "")
            End If

            Return LoadedScreen
        End Function

        Private Sub AddFormLayerToXML(ByVal node As XmlElement, ByVal AttributeName As String, Optional ByVal AttributeValue As String = "")
            ' An attribute of the same name already on Form is replaced by Append, not duplicated.
            Dim FormLayerAttr As XmlAttribute = node.OwnerDocument.CreateAttribute(AttributeName)
            FormLayerAttr.Value = AttributeValue
            ' "/Form" is resolved from the document root, so nothing is added unless the owning
            ' document's root element is Form.
            Dim nodeForm As XmlElement = DirectCast(node.SelectSingleNode("/Form"), XmlElement)
            If nodeForm IsNot Nothing Then
                nodeForm.Attributes.Append(FormLayerAttr)
            End If
        End Sub

        Private Sub EnsureEnableAttribute(ByVal node As XmlElement)
            ' This runs before the BindTo bindings are added, so it only sees Binding elements
            ' written in the file. Because AddBinding never overwrites, anything added here wins
            ' over the BindTo defaults.
            For Each BindingsElement As XmlElement In node.SelectNodes("//Bindings[not(child::Binding[@ControlProperty='Enabled'])]")
                Dim ParentNode As XmlElement = DirectCast(BindingsElement.ParentNode, XmlElement)
                Dim attributeEnabled As XmlAttribute = ParentNode.Attributes("Enabled")
                Dim attributeReadOnly As XmlAttribute = ParentNode.Attributes("ReadOnly")
                ' AndAlso binds tighter than OrElse. A control with Enabled="False" or
                ' ReadOnly="True" (either case) keeps its static state.
                If attributeEnabled IsNot Nothing AndAlso String.Compare(attributeEnabled.Value, "False", True) = 0 OrElse
                    attributeReadOnly IsNot Nothing AndAlso String.Compare(attributeReadOnly.Value, "True", True) = 0 Then
                    Continue For
                End If
                ' The match ignores case, so Label, CaptionLabel and LinkLabel are all skipped.
                If ParentNode.Name.ToUpper().Contains("LABEL") Then
                    Continue For
                End If
                ' The first binding with a real ObjectProperty drives enablement; the value
                ' 'False' is excluded.
                Dim ObjectPropertyElement As XmlElement = DirectCast(BindingsElement.SelectSingleNode("Binding[@ObjectProperty != '' and @ObjectProperty != 'False']"), XmlElement)
                If Not ObjectPropertyElement Is Nothing Then
                    ' For example, Order.StatusCodeString becomes Order.StatusCode, undoing the
                    ' String suffix that ComboBox value bindings append.
                    Dim ObjectProperty As String = System.Text.RegularExpressions.Regex.Replace(ObjectPropertyElement.Attributes("ObjectProperty").Value, "CodeString$", "Code", RegexOptions.IgnoreCase)
                    ' TextBox toggles ReadOnly instead of Enabled. Both bindings carry
                    ' PropertyInfo Enabled.
                    If ParentNode.Name = "TextBox" Then
                        AddBinding(BindingsElement, "ReadOnly", ObjectProperty, "Enabled")
                    Else
                        AddBinding(BindingsElement, "Enabled", ObjectProperty, "Enabled")
                    End If
                End If
            Next
        End Sub

        Private Sub EnsureCurrencyAttribute(ByVal node As XmlElement)
            ' Adds a Currency binding whose ObjectProperty is the CurrencyCode attribute value
            ' itself, with PropertyInfo Value. An empty CurrencyCode adds nothing.
            For Each BindingsElement As XmlElement In node.SelectNodes("//Bindings[not(child::Binding[@ControlProperty='Currency'])]")
                Dim ParentNode As XmlElement = DirectCast(BindingsElement.ParentNode, XmlElement)
                Dim CurrencyAttribute As XmlAttribute = ParentNode.Attributes("CurrencyCode")
                If CurrencyAttribute IsNot Nothing AndAlso Not String.IsNullOrEmpty(CurrencyAttribute.Value) Then
                    AddBinding(BindingsElement, "Currency", CurrencyAttribute.Value, "Value")
                End If
            Next
        End Sub

        ''' <summary>
        ''' Test switch. When True, OnAfterLoad overwrites every Text, Description, TitlebarText and
        ''' Caption attribute with a placeholder.
        ''' </summary>
        Private _TranslateCaptions As Boolean = False

        ''' <summary>
        ''' Performs changes to the layered XML node after loading.
        ''' </summary>
        ''' <param name="node">The node to apply changes to.</param>
        Protected Overrides Sub OnAfterLoad(ByVal node As XmlElement)
            Dim myDoc As XmlDocument
            myDoc = New XmlDocument
            myDoc.AppendChild(myDoc.ImportNode(node, True))

            'For testing purposes, look at all the texts in the file and translate them hard-coded.
            'Since this is a test feature, it must be toggled on and off.

            If _TranslateCaptions Then
                ' "//" paths here and below search the whole owner document, not only the subtree
                ' of node.
                For Each Attrib As XmlAttribute In node.SelectNodes("//@Text|//@Description|//@TitlebarText|//@Caption")
                    Attrib.InnerText = "TODO Translation"
                Next
            End If
            EnsureEnableAttribute(node)
            EnsureCurrencyAttribute(node)
            'Fill all binding elements with bind attributes where ect, Bindings and all its children must be created.
            Dim bindTo As String
            ' BindTo values that are empty or only whitespace are ignored.
            For Each element As XmlElement In node.SelectNodes("//*[normalize-space(@BindTo)!='']")
                'Construct the value for the Bindto XMLElement and return it form a method.
                Dim Ancestors As XmlNodeList = element.SelectNodes("ancestor::*[normalize-space(@Context)]")
                Dim bindString As New StringBuilder
                For Each ancestor As XmlElement In Ancestors
                    bindString.Append(ancestor.GetAttribute("Context"))
                    bindString.Append(".")
                Next
                bindString.Append(element.GetAttribute("BindTo"))
                bindTo = bindString.ToString
                Dim bindingsElement As XmlElement
                bindingsElement = XmlHelper.GetElement(element, "Bindings")
                ' AddBinding never overwrites. A binding already present for a ControlProperty,
                ' from the file or the Ensure steps, wins over these defaults.
                Select Case element.Name
                    Case "Label"
                        If element.HasAttribute("CurrencyCode") AndAlso Not String.IsNullOrEmpty(element.GetAttribute("CurrencyCode")) Then
                            AddBinding(bindingsElement, "Currency", element.GetAttribute("CurrencyCode"), "Value")
                        End If
                        AddBinding(bindingsElement, "Text", bindTo)
                    Case "TextBox"
                        If element.HasAttribute("CurrencyCode") AndAlso Not String.IsNullOrEmpty(element.GetAttribute("CurrencyCode")) Then
                            AddBinding(bindingsElement, "Currency", element.GetAttribute("CurrencyCode"), "Value")
                        End If
                        AddBinding(bindingsElement, "Text", bindTo)
                        If element.HasAttribute("Enabled") AndAlso String.Compare(element.GetAttribute("Enabled"), "False", True) = 0 OrElse
                            element.HasAttribute("ReadOnly") AndAlso String.Compare(element.GetAttribute("ReadOnly"), "True", True) = 0 Then
                            ' Only the ReadOnly binding is left out here; Currency and Text were
                            ' already added.
                            Continue For
                        End If
                        AddBinding(bindingsElement, "ReadOnly", bindTo, "Enabled")
                    Case "CaptionLabel"
                        AddBinding(bindingsElement, "Text", bindTo, "Caption")
                    Case "CheckBox"
                        AddBinding(bindingsElement, "Text", bindTo, "Caption")
                        AddBinding(bindingsElement, "Checked", bindTo, "Value")
                        ' The Enabled binding is skipped only when Enabled is explicitly False
                        ' (either case). ReadOnly is not checked here.
                        If Not element.HasAttribute("Enabled") OrElse String.Compare(element.GetAttribute("Enabled"), "False", True) <> 0 Then
                            AddBinding(bindingsElement, "Enabled", bindTo, "Enabled")
                        End If
                    Case "ComboBox", "RadioButtonList"
                        ' For example, the path Order.StatusCode binds Value to
                        ' Order.StatusCodeString and DataSource to Order.StatusCode.List.
                        AddBinding(bindingsElement, "Value", bindTo & "String")
                        AddBinding(bindingsElement, "DataSource", bindTo & ".List")
                        If Not element.HasAttribute("Enabled") OrElse String.Compare(element.GetAttribute("Enabled"), "False", True) <> 0 Then
                            AddBinding(bindingsElement, "Enabled", bindTo, "Enabled")
                        End If
                    Case "DatePicker"
                        AddBinding(bindingsElement, "Value", bindTo)
                        If Not element.HasAttribute("Enabled") OrElse String.Compare(element.GetAttribute("Enabled"), "False", True) <> 0 Then
                            AddBinding(bindingsElement, "Enabled", bindTo, "Enabled")
                        End If
                    Case "LinkLabel"
                        If element.HasAttribute("CurrencyCode") AndAlso Not String.IsNullOrEmpty(element.GetAttribute("CurrencyCode")) Then
                            AddBinding(bindingsElement, "Currency", element.GetAttribute("CurrencyCode"), "Value")
                        End If
                        AddBinding(bindingsElement, "Text", bindTo)
                    Case "FormattedList"
                        AddBinding(bindingsElement, "DataSource", bindTo)
                    Case "HTMLEditor"
                        AddBinding(bindingsElement, "InnerHtml", bindTo)
                        ' Unlike the other controls, HTMLEditor always gets an Enabled binding.
                        AddBinding(bindingsElement, "Enabled", bindTo, "Enabled")
                End Select

            Next

            ' This runs after binding so the cloned controls carry their Bindings. EnsureNames
            ' runs last so names are checked against the final layout, including the new pages.
            RestructureExplorerBars(node)
            EnsureNames(node)
        End Sub

        ''' <summary>
        ''' Each Controls element of an ExplorerGroup with Collapsed exactly 'True' ends up holding
        ''' one PageGroup. That PageGroup holds an empty PageBlank page and a PageData page with the
        ''' former controls. For example, group Name "Details" gives Details_PageGroup,
        ''' Details_PageBlank and Details_PageData. The group needs Name and Text attributes, or a
        ''' NullReferenceException is thrown.
        ''' </summary>
        Private Sub RestructureExplorerBars(ByVal node As XmlElement)
            Dim doc = node.OwnerDocument
            For Each ControlsNode As XmlElement In node.SelectNodes("//ExplorerGroup[@Collapsed='True']/Controls")
                Dim xmlPages As XmlElement
                Dim xmlNewPage As XmlElement
                Dim xmlNewPageGroup As XmlElement
                Dim NewControl As XmlNode
                xmlNewPageGroup = CreatePageGroupElement(ControlsNode, doc)
                ' From here xmlNewPageGroup holds the PageGroup's Controls child, whose ParentNode
                ' is the PageGroup appended below.
                xmlNewPageGroup = XmlHelper.AddElement(xmlNewPageGroup, "Controls", "")
                xmlNewPage = CreatePageElement(xmlNewPageGroup, ControlsNode, doc, "PageBlank")
                xmlNewPageGroup.AppendChild(xmlNewPage)
                xmlNewPage = CreatePageElement(xmlNewPageGroup, ControlsNode, doc, "PageData")
                xmlPages = XmlHelper.AddElement(xmlNewPage, "Controls", "")
                ' ChildNodes is live. Controls are cloned rather than moved so the list does not
                ' change while it is walked.
                For Each NewControl In ControlsNode.ChildNodes
                    xmlPages.AppendChild(NewControl.CloneNode(True))
                Next
                ' RemoveAll also drops any attributes of the Controls element, not only its
                ' children.
                ControlsNode.RemoveAll() ' == innerXML = ""
                xmlNewPageGroup.AppendChild(xmlNewPage)
                ControlsNode.AppendChild(xmlNewPageGroup.ParentNode)
            Next
        End Sub
        Private Function CreatePageGroupElement(ByVal xmlExlporerGroup As XmlElement, ByVal doc As XmlDocument) As XmlElement
            Dim attribute As XmlAttribute
            Dim pageNode As XmlElement = doc.CreateElement("PageGroup")

            attribute = doc.CreateAttribute("Name")
            attribute.Value = xmlExlporerGroup.ParentNode.Attributes("Name").Value & "_PageGroup"
            pageNode.Attributes.Append(attribute)

            attribute = doc.CreateAttribute("Text")
            attribute.Value = xmlExlporerGroup.ParentNode.Attributes("Text").Value & "_PageGroup"
            pageNode.Attributes.Append(attribute)

            attribute = doc.CreateAttribute("Location")
            attribute.Value = "0,0"
            pageNode.Attributes.Append(attribute)

            attribute = doc.CreateAttribute("TabIndex")
            attribute.Value = "0"
            pageNode.Attributes.Append(attribute)

            attribute = doc.CreateAttribute("Size")
            attribute.Value = "1,1"
            pageNode.Attributes.Append(attribute)

            attribute = doc.CreateAttribute("Dock")
            attribute.Value = "Fill"
            pageNode.Attributes.Append(attribute)
            Return pageNode
        End Function
        Private Function CreatePageElement(ByVal parentNode As XmlElement, ByVal xmlExlporerGroup As XmlElement, ByVal doc As XmlDocument, ByVal PageName As String) As XmlElement
            Dim pgNode As XmlElement = XmlHelper.AddElement(parentNode, "Page", "")
            Dim attribute As XmlAttribute

            attribute = doc.CreateAttribute("Name")
            attribute.Value = xmlExlporerGroup.ParentNode.Attributes("Name").Value & "_" & PageName
            pgNode.Attributes.Append(attribute)

            attribute = doc.CreateAttribute("Text")
            attribute.Value = xmlExlporerGroup.ParentNode.Attributes("Text").Value & "_" & PageName
            pgNode.Attributes.Append(attribute)

            attribute = doc.CreateAttribute("Location")
            attribute.Value = "0,0"
            pgNode.Attributes.Append(attribute)

            attribute = doc.CreateAttribute("TabIndex")
            attribute.Value = "0"
            pgNode.Attributes.Append(attribute)

            attribute = doc.CreateAttribute("Size")
            attribute.Value = "1,1"
            pgNode.Attributes.Append(attribute)

            attribute = doc.CreateAttribute("Dock")
            attribute.Value = "Fill"
            pgNode.Attributes.Append(attribute)

            Return pgNode
        End Function

        ''' <summary>
        ''' Each Taskbar under a root TaskBars element is copied under the first element anywhere in
        ''' the form whose Name equals its ControlName. Only its child markup is copied, not the
        ''' Taskbar's own attributes. A missing ControlName attribute throws NullReferenceException,
        ''' and a missing control throws SystemException. Nothing for tasksXML is a no-op.
        ''' </summary>
        Public Shared Sub AddTasksToFormXML(ByVal tasksXML As XmlElement, ByVal node As XmlElement)
            Dim targetTaskbarNode As XmlElement
            Dim controlName As String
            Dim referenceNode As XmlNode
            Dim taskbarListNode As XmlNode

            If tasksXML IsNot Nothing Then
                For Each taskbarListNode In tasksXML.SelectNodes("/TaskBars/Taskbar")
                    controlName = taskbarListNode.Attributes("ControlName").Value
                    referenceNode = node.SelectSingleNode(String.Format("//*[@Name='{0}']", controlName))
                    If referenceNode Is Nothing Then
                        Throw New SystemException(String.Format("Control '{0}' which has tasks cannot be found in the form", controlName))
                    End If

                    targetTaskbarNode = referenceNode.OwnerDocument.CreateElement(taskbarListNode.Name)
                    ' InnerXml re-parses the markup, so the copy belongs to the form's document.
                    targetTaskbarNode.InnerXml = taskbarListNode.InnerXml
                    referenceNode.AppendChild(targetTaskbarNode)
                Next
            End If
        End Sub

        ''' <summary>
        ''' Adds a new binding element with all its mandatory atributes to the XmlElement passed as parameter if the binding doesn't exist.
        ''' </summary>
        ''' <param name="Bindings">Xml node that the Binding element will be added.</param>
        ''' <param name="ControlProperty">String used as ControlProperty attribute</param>
        ''' <param name="ObjectProperty">String used as ObjectProperty attribute</param>
        ''' <param name="PropertyInfo">String used as PropertyInfo attribute</param>
        ''' <returns>Xml binding element added or found</returns>
        Private Function AddBinding(ByVal Bindings As XmlElement, ByVal ControlProperty As String, ByVal ObjectProperty As String, Optional ByVal PropertyInfo As String = "") As XmlElement
            ' An existing binding for the ControlProperty is returned unchanged even if
            ' ObjectProperty or PropertyInfo differ, so the first writer wins.
            Dim FindBindingNode As XmlElement = DirectCast(Bindings.SelectSingleNode(String.Format("Binding[@ControlProperty='{0}']", ControlProperty)), XmlElement)
            If FindBindingNode Is Nothing Then
                FindBindingNode = Bindings.OwnerDocument.CreateElement("Binding")
                With FindBindingNode
                    .SetAttribute("ControlProperty", ControlProperty)
                    .SetAttribute("ObjectProperty", ObjectProperty)
                    ' An empty PropertyInfo leaves the attribute out rather than writing it empty.
                    If PropertyInfo.Length > 0 Then .SetAttribute("PropertyInfo", PropertyInfo)
                End With
                Bindings.AppendChild(FindBindingNode)
            End If
            Return FindBindingNode
        End Function

        ''' <summary>
        ''' Controls directly under a Controls element with no or empty Name get their element name
        ''' plus the smallest free number in the whole document. For example, with TextBox1 and
        ''' TextBox2 taken, a nameless TextBox becomes TextBox3. Each new name is seen by the next
        ''' search, so two nameless TextBoxes in a fresh form become TextBox1 and TextBox2.
        ''' </summary>
        Private Sub EnsureNames(ByVal RootElement As XmlElement)
            Dim i As Integer

            For Each Control As XmlElement In RootElement.SelectNodes("//Controls/*[@Name='' or not(@Name)]")
                i = 1
                ' Increment i until we find a control with name = {ControlName}{i} that does not exist
                While Control.OwnerDocument.SelectNodes(
                    String.Format("//*[@Name='{0}{1}']", Control.Name, i)).Count > 0
                    i += 1
                End While
                Control.SetAttribute("Name", Control.Name & i)

            Next
        End Sub

        Protected Overrides Sub OnBeforeSave(ByVal xml As XmlElement)
            ' The element is copied into its own document so RemoveEmptyElement.xslt sees it as
            ' the root.
            Dim doc As New XmlDocument()
            doc.Load(New XmlNodeReader(xml))

            Dim transform As New XslCompiledTransform()
            transform.Load(New XmlNodeReader(Manager.Instance.GetObject("RemoveEmptyElement.xslt",
                                                                         ConfigurationObjectType.Stylesheet)))

            Dim newDoc_loaded = New XmlDocument()
            Dim resultString As New StringBuilder()
            Dim writer As New StringWriter(resultString)
            transform.Transform(doc.DocumentElement, Nothing, writer)
            ' Output is written as text and reparsed, so it must be a well-formed document with
            ' one root element.
            newDoc_loaded.LoadXml(resultString.ToString())

            Dim result As XmlElement = CType(xml.OwnerDocument.ImportNode(newDoc_loaded.DocumentElement, True), XmlElement)
            ' For an element with no parent, the transformed copy is discarded and the element is
            ' left as is.
            If xml.ParentNode IsNot Nothing Then
                xml.ParentNode.ReplaceChild(result, xml)
            End If
        End Sub
    End Class

End Namespace
