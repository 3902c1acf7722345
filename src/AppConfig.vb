Imports System.Xml

Public NotInheritable Class AppConfig
    Public Shared ConfigText As String

    ''' <summary>
    ''' Session records. ParseRecordsXml replaces this array as a whole and BuildRecordsXml writes
    ''' it. RefreshRecordList shows it from the last element backwards, so later elements appear
    ''' first.
    ''' </summary>
    Public Shared Records() As ScanRecord

    ''' <summary>
    ''' A structure held in a shared field, so ParseSettingsXml assigns its fields in place through
    ''' this field.
    ''' </summary>
    Public Shared Settings As AppSettings

    ''' <summary>
    ''' Opens the archive file beside the executable and decodes three of its entries as UTF-8. It
    ''' passes them to the settings, records and form-state parsers in that order. The entry names
    ''' are the same resources SaveConfig writes, so the two methods must change together.
    ''' </summary>
    Public Shared Sub LoadConfig()
        Dim archive As New ResourceArchive
        archive.Load(System.IO.Path.Combine(Application.StartupPath, StringResources.GetString(2086025351)))

        Dim xml As String = System.Text.Encoding.UTF8.GetString(archive._entries(archive.IndexOfEntry(StringResources.GetString(2086025364))).EntryData)
        ParseSettingsXml(xml)

        xml = System.Text.Encoding.UTF8.GetString(archive._entries(archive.IndexOfEntry(StringResources.GetString(2086025377))).EntryData)
        ParseRecordsXml(xml)

        xml = System.Text.Encoding.UTF8.GetString(archive._entries(archive.IndexOfEntry(StringResources.GetString(2086025394))).EntryData)
        ' ApplyStateXml switches to the main form's thread itself when called from another thread.
        ApplyStateXml(xml)

        archive.ClearEntries()
    End Sub

    ''' <summary>
    ''' Builds a new archive holding only the three generated entries and saves it to the same path
    ''' LoadConfig reads.
    ''' </summary>
    Public Shared Sub SaveConfig()
        Dim archive As New ResourceArchive

        archive.AddEntry(StringResources.GetString(2086025364), System.Text.Encoding.UTF8.GetBytes(BuildSettingsXml), False)
        archive.AddEntry(StringResources.GetString(2086025377), System.Text.Encoding.UTF8.GetBytes(BuildRecordsXml), False)
        archive.AddEntry(StringResources.GetString(2086025394), System.Text.Encoding.UTF8.GetBytes(BuildStateXml), False)

        archive.Save(System.IO.Path.Combine(Application.StartupPath, StringResources.GetString(2086025351)), True, True)
        archive.ClearEntries()
    End Sub
    ''' <summary>
    ''' Lets BuildStateXml call itself through Control.Invoke on the main form's thread.
    ''' </summary>
    Private Delegate Function SerializeStateDelegate() As String
    ''' <summary>
    ''' Reads the persisted controls on the main form, so it must run on the UI thread; from another
    ''' thread it re-invokes itself there and returns that result. Each group is one root child with
    ''' its checked flag as an attribute and child elements carrying the two box values as
    ''' attributes. Element and attribute names must stay in step with the XPath strings
    ''' ApplyStateXml selects.
    ''' </summary>
    Public Shared Function BuildStateXml() As String
        If AppHost.MainForm.InvokeRequired Then
            Return AppHost.MainForm.Invoke(New SerializeStateDelegate(AddressOf BuildStateXml))
        End If
        Dim builder As New XmlBuilder(StringResources.GetString(2086027103))
        ' nodes(0) holds the current group element and nodes(1) its current child; both are
        ' reassigned for each group because the builder has already appended the earlier nodes.
        Dim nodes(1) As XmlAttributeWriter
        With builder
            nodes(0) = .AddElement(.GetRoot, StringResources.GetString(2086027116), Nothing)
            nodes(0).AddAttribute(StringResources.GetString(2086027134), AppHost.MainForm.GeneralFirstBox.GetValue)
            nodes(0).AddAttribute(StringResources.GetString(2086027123), AppHost.MainForm.GeneralSecondBox.GetValue)

            nodes(0) = .AddElement(.GetRoot, StringResources.GetString(2086027018), Nothing)
            ' Boolean.ToString writes True or False, which the CBool calls in ApplyStateXml read
            ' back.
            nodes(0).AddAttribute(StringResources.GetString(2086027029), AppHost.MainForm.GroupOneCheck.GetChecked.ToString)
            nodes(1) = .AddElement(nodes(0), StringResources.GetString(2086027049), Nothing)
            nodes(1).AddAttribute(StringResources.GetString(2086027134), AppHost.MainForm.GroupOneAFirstBox.GetValue)
            nodes(1).AddAttribute(StringResources.GetString(2086027123), AppHost.MainForm.GroupOneASecondBox.GetValue)
            nodes(1) = .AddElement(nodes(0), StringResources.GetString(2086027064), Nothing)
            nodes(1).AddAttribute(StringResources.GetString(2086027134), AppHost.MainForm.GroupOneBFirstBox.GetValue)
            nodes(1).AddAttribute(StringResources.GetString(2086027123), AppHost.MainForm.GroupOneBSecondBox.GetValue)

            nodes(0) = .AddElement(.GetRoot, StringResources.GetString(2086027204), Nothing)
            nodes(0).AddAttribute(StringResources.GetString(2086027029), AppHost.MainForm.GroupTwoCheck.GetChecked.ToString)
            nodes(1) = .AddElement(nodes(0), StringResources.GetString(2086027218), Nothing)
            nodes(1).AddAttribute(StringResources.GetString(2086027134), AppHost.MainForm.GroupTwoAFirstBox.GetValue)
            nodes(1).AddAttribute(StringResources.GetString(2086027123), AppHost.MainForm.GroupTwoASecondBox.GetValue)
            nodes(1) = .AddElement(nodes(0), StringResources.GetString(2086027232), Nothing)
            nodes(1).AddAttribute(StringResources.GetString(2086027134), AppHost.MainForm.GroupTwoBFirstBox.GetValue)
            nodes(1).AddAttribute(StringResources.GetString(2086027123), AppHost.MainForm.GroupTwoBSecondBox.GetValue)

            nodes(0) = .AddElement(.GetRoot, StringResources.GetString(2086027250), Nothing)
            nodes(0).AddAttribute(StringResources.GetString(2086027029), AppHost.MainForm.GroupThreeCheck.GetChecked.ToString)
            nodes(1) = .AddElement(nodes(0), StringResources.GetString(2086027167), Nothing)
            nodes(1).AddAttribute(StringResources.GetString(2086027134), AppHost.MainForm.GroupThreeFirstBox.GetValue)
            nodes(1).AddAttribute(StringResources.GetString(2086027123), AppHost.MainForm.GroupThreeSecondBox.GetValue)
            ' Option elements carry only the checked attribute and have no child elements.
            nodes(0) = .AddElement(.GetRoot, StringResources.GetString(2086027155), Nothing)
            nodes(0).AddAttribute(StringResources.GetString(2086027029), AppHost.MainForm.OptionOneCheck.GetChecked.ToString)

            nodes(0) = .AddElement(.GetRoot, StringResources.GetString(2086027197), Nothing)
            nodes(0).AddAttribute(StringResources.GetString(2086027029), AppHost.MainForm.OptionTwoCheck.GetChecked.ToString)

            Return .GetXml
        End With
    End Function
    ''' <summary>
    ''' Lets ApplyStateXml re-enter itself on the main form's thread; Invoke passes the XML in its
    ''' argument array.
    ''' </summary>
    Private Delegate Sub ApplyStateDelegate(ByRef value As String)
    ''' <summary>
    ''' Restores the controls written by BuildStateXml. Every selected node and attribute must
    ''' exist: a missing one makes SelectSingleNode or GetNamedItem return Nothing and the following
    ''' .Value throws. The controls already set before that point stay changed.
    ''' </summary>
    Public Shared Sub ApplyStateXml(ByRef xml As String)
        If AppHost.MainForm.InvokeRequired Then
            AppHost.MainForm.Invoke(New ApplyStateDelegate(AddressOf ApplyStateXml), xml)
            Return
        End If

        Dim document As New XmlDocument
        ' With no resolver, LoadXml does not fetch external DTDs or entities referenced in the
        ' stored text.
        document.XmlResolver = Nothing

        document.LoadXml(xml)

        AppHost.MainForm.GeneralFirstBox.SetValue(document.SelectSingleNode(StringResources.GetString(2086026830)).Attributes.GetNamedItem(StringResources.GetString(2086027134)).Value)
        AppHost.MainForm.GeneralSecondBox.SetValue(document.SelectSingleNode(StringResources.GetString(2086026830)).Attributes.GetNamedItem(StringResources.GetString(2086027123)).Value)

        ' CBool accepts the True and False text written by BuildStateXml; any other text throws.
        AppHost.MainForm.GroupOneCheck.SetChecked(CBool(document.SelectSingleNode(StringResources.GetString(2086026835)).Attributes.GetNamedItem(StringResources.GetString(2086027029)).Value))
        AppHost.MainForm.GroupOneAFirstBox.SetValue(document.SelectSingleNode(StringResources.GetString(2086026869)).Attributes.GetNamedItem(StringResources.GetString(2086027134)).Value)
        AppHost.MainForm.GroupOneASecondBox.SetValue(document.SelectSingleNode(StringResources.GetString(2086026869)).Attributes.GetNamedItem(StringResources.GetString(2086027123)).Value)
        AppHost.MainForm.GroupOneBFirstBox.SetValue(document.SelectSingleNode(StringResources.GetString(2086026768)).Attributes.GetNamedItem(StringResources.GetString(2086027134)).Value)
        AppHost.MainForm.GroupOneBSecondBox.SetValue(document.SelectSingleNode(StringResources.GetString(2086026768)).Attributes.GetNamedItem(StringResources.GetString(2086027123)).Value)

        AppHost.MainForm.GroupTwoCheck.SetChecked(CBool(document.SelectSingleNode(StringResources.GetString(2086026952)).Attributes.GetNamedItem(StringResources.GetString(2086027029)).Value))
        AppHost.MainForm.GroupTwoAFirstBox.SetValue(document.SelectSingleNode(StringResources.GetString(2086026985)).Attributes.GetNamedItem(StringResources.GetString(2086027134)).Value)
        AppHost.MainForm.GroupTwoASecondBox.SetValue(document.SelectSingleNode(StringResources.GetString(2086026985)).Attributes.GetNamedItem(StringResources.GetString(2086027123)).Value)
        AppHost.MainForm.GroupTwoBFirstBox.SetValue(document.SelectSingleNode(StringResources.GetString(2086026886)).Attributes.GetNamedItem(StringResources.GetString(2086027134)).Value)
        AppHost.MainForm.GroupTwoBSecondBox.SetValue(document.SelectSingleNode(StringResources.GetString(2086026886)).Attributes.GetNamedItem(StringResources.GetString(2086027123)).Value)

        AppHost.MainForm.GroupThreeCheck.SetChecked(CBool(document.SelectSingleNode(StringResources.GetString(2086026939)).Attributes.GetNamedItem(StringResources.GetString(2086027029)).Value))
        AppHost.MainForm.GroupThreeFirstBox.SetValue(document.SelectSingleNode(StringResources.GetString(2086026591)).Attributes.GetNamedItem(StringResources.GetString(2086027134)).Value)
        AppHost.MainForm.GroupThreeSecondBox.SetValue(document.SelectSingleNode(StringResources.GetString(2086026591)).Attributes.GetNamedItem(StringResources.GetString(2086027123)).Value)
        ' Read into a local first because the condition below compares it with the checkbox's
        ' current value before SetChecked changes it.
        Dim optionOneChecked As Boolean = CBool(document.SelectSingleNode(StringResources.GetString(2086026617)).Attributes.GetNamedItem(StringResources.GetString(2086027029)).Value)
        ' All three parts are evaluated because plain And does not short-circuit. The Tag is set
        ' only when the start button is disabled, the status panel is visible and the loaded value
        ' equals the current one.
        If Not AppHost.MainForm.StartButton.Enabled And AppHost.MainForm.StatusPanel.Visible And AppHost.MainForm.OptionOneCheck.GetChecked = optionOneChecked Then
            AppHost.MainForm.OptionOneCheck.Tag = StringResources.GetString(2086026498)
        End If
        AppHost.MainForm.OptionOneCheck.SetChecked(optionOneChecked)

        ' Depends on the GroupTwoCheck value restored above, so it must stay after that SetChecked
        ' call; the button is enabled exactly when the check is off.
        If AppHost.MainForm.GroupTwoCheck.GetChecked Then
            AppHost.MainForm.GroupTwoAlternativeButton.Enabled = False
        Else
            AppHost.MainForm.GroupTwoAlternativeButton.Enabled = True
        End If

        AppHost.MainForm.OptionTwoCheck.SetChecked(CBool(document.SelectSingleNode(StringResources.GetString(2086026513)).Attributes.GetNamedItem(StringResources.GetString(2086027029)).Value))
    End Sub

    ''' <summary>
    ''' Writes one element per record under the root, with the active flag as an attribute and start
    ''' time, duration, label, result and values as child elements. Records must be assigned; an
    ''' empty array yields only the root.
    ''' </summary>
    Public Shared Function BuildRecordsXml() As String
        Dim builder As New XmlBuilder(StringResources.GetString(2086026549))
        Dim nodes(0) As XmlAttributeWriter
        With builder
            For index As Integer = 0 To Records.GetUpperBound(0)
                nodes(0) = .AddElement(.GetRoot, StringResources.GetString(2086026698), Nothing)
                nodes(0).AddAttribute(StringResources.GetString(2086026712), Records(index).IsActive.ToString)
                .AddElement(nodes(0), StringResources.GetString(2086026729), Records(index).StartTime.ToString)
                .AddElement(nodes(0), StringResources.GetString(2086026745), Records(index).DurationSeconds.ToString)
                .AddElement(nodes(0), StringResources.GetString(2086026636), Records(index).Label)
                .AddElement(nodes(0), StringResources.GetString(2086022671), Records(index).Result.ToString)
                ' Sized from the upper bound of Values, so Values must not be Nothing. An empty
                ' Values array gives empty text, which ParseRecordsXml reads back as a single
                ' value of 0.
                Dim values(Records(index).Values.GetUpperBound(0)) As String
                For valueIndex As Integer = 0 To values.GetUpperBound(0)
                    ' Each value's current-culture text has one resource string replaced by
                    ' another. ParseRecordsXml applies the same replacement before parsing, so
                    ' both places must use the same pair.
                    values(valueIndex) = Records(index).Values(valueIndex).ToString.Replace(StringResources.GetString(2086021124), StringResources.GetString(2086026627))
                Next
                ' Joined with the separator resource that ParseRecordsXml splits on, which the
                ' settings position also uses.
                .AddElement(nodes(0), StringResources.GetString(2086026651), String.Join(StringResources.GetString(2086021922), values))
            Next
            Return .GetXml
        End With
    End Function

    ''' <summary>
    ''' Replaces Records with one entry per matched record element. Numeric fields use CInt and
    ''' throw on non-numeric text, while each value uses Single.TryParse and becomes 0 when parsing
    ''' fails.
    ''' </summary>
    Public Shared Sub ParseRecordsXml(ByRef xml As String)
        Dim document As New XmlDocument
        document.XmlResolver = Nothing
        document.LoadXml(xml)
        Dim recordNodes As XmlNodeList = document.SelectNodes(StringResources.GetString(2086026661))

        ' With no matching elements this becomes an empty array with upper bound -1, so the loop
        ' is skipped and RefreshRecordList shows no rows.
        ReDim Records(recordNodes.Count - 1)

        ' Records holds structures, so each field is assigned directly inside the array element.
        For index As Integer = 0 To recordNodes.Count - 1
            Records(index).IsActive = CBool(recordNodes.Item(index).Attributes.GetNamedItem(StringResources.GetString(2086026712)).Value)
            Records(index).StartTime = CInt(recordNodes.Item(index).SelectSingleNode(StringResources.GetString(2086026729)).InnerText)
            Records(index).DurationSeconds = CInt(recordNodes.Item(index).SelectSingleNode(StringResources.GetString(2086026745)).InnerText)
            Records(index).Label = recordNodes.Item(index).SelectSingleNode(StringResources.GetString(2086026636)).InnerText
            Records(index).Result = CInt(recordNodes.Item(index).SelectSingleNode(StringResources.GetString(2086022671)).InnerText)
            ' StringSplitOptions.None keeps empty parts, so the value count is always the number
            ' of separators plus one.
            Dim parts() As String = recordNodes.Item(index).SelectSingleNode(StringResources.GetString(2086026651)).InnerText.Split(New String() {StringResources.GetString(2086021922)}, StringSplitOptions.None)
            ReDim Records(index).Values(parts.GetUpperBound(0))
            For valueIndex As Integer = 0 To parts.GetUpperBound(0)
                parts(valueIndex) = parts(valueIndex).Replace(StringResources.GetString(2086021124), StringResources.GetString(2086026627))
                ' A new NumberFormatInfo has invariant defaults, so parsing does not depend on the
                ' machine's regional settings.
                Single.TryParse(parts(valueIndex), Globalization.NumberStyles.Number, New Globalization.NumberFormatInfo, Records(index).Values(valueIndex))
            Next
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the list view on the main form's thread with at most five records, walking Records
    ''' from the last element down.
    ''' </summary>
    Public Shared Sub RefreshRecordList()
        If AppHost.MainForm.InvokeRequired Then
            AppHost.MainForm.Invoke(New MethodInvoker(AddressOf RefreshRecordList))
            Return
        End If
        AppHost.MainForm.RecordListView.ClearTiles()

        Dim shown As Integer = 0
        For index As Integer = Records.GetUpperBound(0) To 0 Step -1
            shown += 1
            ' The caption combines the formatted start time with the name UpdateChecker returns
            ' for the record's label.
            Dim caption As String = String.Format(StringResources.GetString(2086026674), TimeFormatter.FormatTime(Records(index).StartTime), UpdateChecker.GetNameByKey(Records(index).Label))
            Dim span As TimeSpan = New TimeSpan(0, 0, Records(index).DurationSeconds)
            ' Hours include whole days, so long durations do not wrap: 90000 seconds is 1 day 1
            ' hour and shows 25 hours, 0 minutes, 0 seconds.
            Dim duration As String = String.Format(StringResources.GetString(2086026332), span.Days * 24 + span.Hours, span.Minutes, span.Seconds)
            AppHost.MainForm.RecordListView.AddTile(caption, duration, Records(index).Result, Records(index).Values)
            ' Stops after the fifth row; with three records all three are shown and the loop ends
            ' on its own.
            If shown = 5 Then Exit For
        Next

        AppHost.MainForm.RecordListView.LayoutTiles(0)
        ' The label appears only when Records is empty, since every record produces a row.
        If shown = 0 Then
            AppHost.MainForm.NoRecordsLabel.Visible = True
        Else
            AppHost.MainForm.NoRecordsLabel.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Writes the license key, window position, title, size, profile entries and pending action as
    ''' root children. Position is stored as X and Y joined by the shared separator resource, which
    ''' ParseSettingsXml splits back apart.
    ''' </summary>
    Public Shared Function BuildSettingsXml() As String
        Dim builder As New XmlBuilder(StringResources.GetString(2086026339))
        Dim nodes(1) As XmlAttributeWriter
        With builder
            .AddElement(.GetRoot, StringResources.GetString(2086026352), UpdateChecker.LicenseKey)
            .AddElement(.GetRoot, StringResources.GetString(2086026243), Settings.Position.X.ToString & StringResources.GetString(2086021922) & Settings.Position.Y.ToString)
            .AddElement(.GetRoot, StringResources.GetString(2086026286), Settings.Title)
            .AddElement(.GetRoot, StringResources.GetString(2086027218), Settings.Width.ToString)
            .AddElement(.GetRoot, StringResources.GetString(2086026293), Settings.Height.ToString)
            ' Container element in which each profile entry becomes a child with the Id as text
            ' and the Name as an attribute. Entries must be assigned because GetUpperBound is
            ' called on it.
            nodes(0) = .AddElement(.GetRoot, StringResources.GetString(2086026439), Nothing)
            For index As Integer = 0 To Settings.Entries.GetUpperBound(0)
                nodes(1) = .AddElement(nodes(0), StringResources.GetString(2086026636), Settings.Entries(index).Id.ToString)
                nodes(1).AddAttribute(StringResources.GetString(2086019173), Settings.Entries(index).Name)
            Next
            .AddElement(.GetRoot, StringResources.GetString(2086026479), UpdateChecker.PendingAction)
            Return .GetXml
        End With
    End Function

    ''' <summary>
    ''' Reverses BuildSettingsXml, writing straight into the shared Settings structure and
    ''' UpdateChecker. The XPath strings read here are separate resources from the element names
    ''' written there, so both sides must change together.
    ''' </summary>
    Public Shared Sub ParseSettingsXml(ByRef xml As String)
        Dim document As New XmlDocument
        document.XmlResolver = Nothing
        document.LoadXml(xml)
        UpdateChecker.LicenseKey = document.SelectSingleNode(StringResources.GetString(2086026489)).InnerText

        Dim positionText As String = document.SelectSingleNode(StringResources.GetString(2086026371)).InnerText

        ' Each side of the position text goes through CInt, so non-numeric text throws.
        Settings.Position.X = CInt(StringUtil.ExtractBetween(positionText, String.Empty, StringResources.GetString(2086021922), 1))
        Settings.Position.Y = CInt(StringUtil.ExtractBetween(positionText, StringResources.GetString(2086021922), String.Empty, 1))

        Settings.Title = document.SelectSingleNode(StringResources.GetString(2086026401)).InnerText

        Settings.Width = CInt(document.SelectSingleNode(StringResources.GetString(2086011719)).InnerText)

        Settings.Height = CInt(document.SelectSingleNode(StringResources.GetString(2086011756)).InnerText)

        Dim entryNodes As XmlNodeList = document.SelectNodes(StringResources.GetString(2086011761))

        ' When there are no entry nodes, Entries becomes an empty array.
        ReDim Settings.Entries(entryNodes.Count - 1)
        For index As Integer = 0 To entryNodes.Count - 1
            Settings.Entries(index).Name = entryNodes.Item(index).Attributes.GetNamedItem(StringResources.GetString(2086019173)).Value
            Settings.Entries(index).Id = CInt(entryNodes.Item(index).InnerText)
        Next
        UpdateChecker.PendingAction = document.SelectSingleNode(StringResources.GetString(2086011689)).InnerText
    End Sub

    ''' <summary>
    ''' One stored session; every field round-trips through BuildRecordsXml and ParseRecordsXml.
    ''' </summary>
    Public Structure ScanRecord
        Public IsActive As Boolean
        Public StartTime As Integer
        ''' <summary>
        ''' A length in whole seconds; RefreshRecordList turns it into a TimeSpan for display.
        ''' </summary>
        Public DurationSeconds As Integer
        Public Label As String
        Public Result As Integer
        ''' <summary>
        ''' Persisted as a single joined text element, as described in BuildRecordsXml.
        ''' </summary>
        Public Values() As Single
    End Structure

    Public Structure ProfileEntry
        Public Name As String
        Public Id As Integer
    End Structure

    ''' <summary>
    ''' Restored by ParseSettingsXml; Position is saved as one X-separator-Y text.
    ''' </summary>
    Public Structure AppSettings
        Public Position As Point
        Public Title As String
        Public Width As Integer
        Public Height As Integer
        Public Entries() As ProfileEntry
    End Structure
End Class
