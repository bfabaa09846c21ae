''' <summary>
''' Holds an ordered, keyed collection of SBPlace records with a set of summary values, and turns
''' the records into place-name text. Add creates each empty record, gives it a generated key and
''' returns that key; Item accepts the key to reach the record so its name, intensity level and felt
''' count can be filled in. Delete, Item and For Each all work on the same collection.
''' CategorisedPlaceNameString groups felt places by level, from 12 down to 1, into HTML blocks
''' shaped by the NoFirstBlock and BlockedParagraphs flags and by application settings, while
''' PlaceNameString gives one flat list. Clear empties the records and resets the summary values but
''' keeps the key counter and both flags.
''' </summary>
Friend Class SBPlaces
    Implements IEnumerable

    ''' <summary>
    ''' A Visual Basic Collection, so items can be reached by their "Pnnnnn" string key or by a
    ''' 1-based position in insertion order.
    ''' </summary>
    Dim colRecords As New Collection
    ''' <summary>
    ''' Only ever increases: Delete and Clear leave it alone, so a key is never issued twice by one
    ''' instance. For example, after P00005 and a Clear, the next Add gives P00006.
    ''' </summary>
    Dim m_intKeysIssued As Integer = 0

    ''' <summary>
    ''' Summary values held for callers. No method in this class reads them, and Clear puts each
    ''' back to its starting value.
    ''' </summary>
    Dim m_strGNZRef As String = ""
    Dim m_intOATotal As Integer = 0

    ''' <summary>
    ''' Stored per-level totals set from outside; CategorisedPlaceNameString keeps its own local
    ''' counters and neither reads nor updates these.
    ''' </summary>
    Dim intMM12LevelCount As Integer = 0
    Dim intMM11LevelCount As Integer = 0
    Dim intMM10LevelCount As Integer = 0
    Dim intMM09LevelCount As Integer = 0
    Dim intMM08LevelCount As Integer = 0
    Dim intMM07LevelCount As Integer = 0
    Dim intMM06LevelCount As Integer = 0
    Dim intMM05LevelCount As Integer = 0
    Dim intMM04LevelCount As Integer = 0
    Dim intMM03LevelCount As Integer = 0
    Dim intMM02LevelCount As Integer = 0
    Dim intMM01LevelCount As Integer = 0

    ''' <summary>
    ''' The 0.0 literals are Double and are converted to Decimal zero on initialisation.
    ''' </summary>
    Dim m_ndecMagnitude As Decimal = 0.0
    Dim m_ndecDepth As Decimal = 0.0
    Dim m_ndecLatitude As Decimal = 0.0
    Dim m_ndecLongitude As Decimal = 0.0

    ''' <summary>
    ''' When True, the first block that CategorisedPlaceNameString emits is written without its
    ''' &lt;p&gt; and &lt;/p&gt; wrapper.
    ''' </summary>
    Dim m_bNoFirstPara As Boolean = False
    ''' <summary>
    ''' When True, every block after the first in CategorisedPlaceNameString gets its own &lt;p&gt;
    ''' and &lt;/p&gt;; when False, those blocks are separated only by the newline that ends each
    ''' block.
    ''' </summary>
    Dim m_bBlockedParas As Boolean = False


    ''' <summary>
    ''' Returns the key of the new record, not the record, so callers go through Item to fill it in.
    ''' </summary>
    Friend Function Add() As String
        Dim oNewMember As New SBPlace
        Dim strReturn As String = ""

        ' Errors inside the body do not propagate, so the generated key is still returned to the
        ' caller.
        On Error Resume Next

        With oNewMember
            ' The key comes from the number of keys issued so far plus one, padded to five digits:
            ' after two adds, the new key is "P00003", even if a record was deleted. Past 99999
            ' the number simply grows wider.
            m_intKeysIssued += 1
            strReturn = "P" & Format(m_intKeysIssued, "00000")
            .ID = strReturn
            ' The same string is used as the record's write-once ID and as its collection key, so
            ' a record's ID always matches the key that finds it.
            colRecords.Add(oNewMember, .ID)
        End With
        Add = strReturn
        ' Only the local reference is cleared; the collection still holds the record.
        oNewMember = Nothing
    End Function

    ''' <summary>
    ''' Widens the collection's Integer count to Long; counts records whether or not they were felt.
    ''' </summary>
    Friend Function Count() As Long
        Count = colRecords.Count
    End Function

    ''' <summary>
    ''' A String argument removes by key; any other value is converted to Integer and removes by
    ''' 1-based position, which shifts the positions of the later records down by one. An unknown
    ''' key or an out-of-range position raises an error.
    ''' </summary>
    Friend Sub Delete(ByVal Index As Object)
        Dim lngIndex As Integer
        Dim KeyIndex As String
        KeyIndex = ""
        lngIndex = 0
        ' The type test comes first so that a numeric-looking key string such as "P00002" is still
        ' treated as a key.
        If TypeOf Index Is String Then
            KeyIndex = Index
            colRecords.Remove(KeyIndex)
        Else
            lngIndex = Index
            colRecords.Remove(lngIndex)
        End If
    End Sub

    ''' <summary>
    ''' Default property, so places("P00001") looks up by key and places(1) looks up the first
    ''' record by position; the stored object is converted to SBPlace on return.
    ''' </summary>
    Friend Default ReadOnly Property Item(ByVal Index As Object) As SBPlace
        Get
            Dim lngIndex As Integer
            Dim KeyIndex As String
            KeyIndex = ""
            lngIndex = 0
            If TypeOf Index Is String Then
                KeyIndex = Index
                Item = colRecords.Item(KeyIndex)
            Else
                lngIndex = Index
                Item = colRecords.Item(lngIndex)
            End If
        End Get
    End Property

    Friend Sub Clear()
        Dim Index As Integer = 0

        ' Errors during removal are ignored, so the summary fields below are always reset.
        On Error Resume Next

        If colRecords.Count > 0 Then
            ' Removes from the last position down to 1, so each Remove takes off the current last
            ' item and never shifts the positions still to be visited.
            Index = colRecords.Count
            Do Until Index < 1
                colRecords.Remove(Index)
                Index = Index - 1
            Loop
        End If
        ' m_intKeysIssued, m_bNoFirstPara and m_bBlockedParas are not touched here, so keys
        ' continue from their last number and the formatting flags keep their values.
        m_strGNZRef = ""
        m_intOATotal = 0

        intMM12LevelCount = 0
        intMM11LevelCount = 0
        intMM10LevelCount = 0
        intMM09LevelCount = 0
        intMM08LevelCount = 0
        intMM07LevelCount = 0
        intMM06LevelCount = 0
        intMM05LevelCount = 0
        intMM04LevelCount = 0
        intMM03LevelCount = 0
        intMM02LevelCount = 0
        intMM01LevelCount = 0

        m_ndecMagnitude = 0.0
        m_ndecDepth = 0.0
        m_ndecLatitude = 0.0
        m_ndecLongitude = 0.0
    End Sub

    ''' <summary>
    ''' Lets For Each walk the SBPlace records in insertion order, straight from the underlying
    ''' collection.
    ''' </summary>
    Friend Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        GetEnumerator = colRecords.GetEnumerator
    End Function

    ''' <summary>
    ''' Write-only; the value is read only by CategorisedPlaceNameString.
    ''' </summary>
    Friend WriteOnly Property NoFirstBlock() As Boolean
        Set(ByVal Value As Boolean)
            m_bNoFirstPara = Value
        End Set
    End Property

    ''' <summary>
    ''' Write-only; the value is read only by CategorisedPlaceNameString for the blocks after the
    ''' first.
    ''' </summary>
    Friend WriteOnly Property BlockedParagraphs() As Boolean
        Set(ByVal Value As Boolean)
            m_bBlockedParas = Value
        End Set
    End Property

    ''' <summary>
    ''' This property and the ones below through MM01LevelCount only store and return their fields,
    ''' with no checks on range or sign.
    ''' </summary>
    Friend Property GNZRef() As String
        Get
            GNZRef = m_strGNZRef
        End Get
        Set(ByVal Value As String)
            m_strGNZRef = Value
        End Set
    End Property

    Friend Property Depth() As Decimal
        Get
            Depth = m_ndecDepth
        End Get
        Set(ByVal Value As Decimal)
            m_ndecDepth = Value
        End Set
    End Property

    Friend Property Latitude() As Decimal
        Get
            Latitude = m_ndecLatitude
        End Get
        Set(ByVal Value As Decimal)
            m_ndecLatitude = Value
        End Set
    End Property

    Friend Property Longitude() As Decimal
        Get
            Longitude = m_ndecLongitude
        End Get
        Set(ByVal Value As Decimal)
            m_ndecLongitude = Value
        End Set
    End Property

    Friend Property Magnitude() As Decimal
        Get
            Magnitude = m_ndecMagnitude
        End Get
        Set(ByVal Value As Decimal)
            m_ndecMagnitude = Value
        End Set
    End Property

    Friend Property OACount() As Integer
        Get
            OACount = m_intOATotal
        End Get
        Set(ByVal Value As Integer)
            m_intOATotal = Value
        End Set
    End Property

    ''' <summary>
    ''' One getter and setter per level from 12 down to 1, each backed by its own field; nothing in
    ''' this class derives them from the records.
    ''' </summary>
    Friend Property MM12LevelCount() As Integer
        Get
            MM12LevelCount = intMM12LevelCount
        End Get
        Set(ByVal Value As Integer)
            intMM12LevelCount = Value
        End Set
    End Property

    Friend Property MM11LevelCount() As Integer
        Get
            MM11LevelCount = intMM11LevelCount
        End Get
        Set(ByVal Value As Integer)
            intMM11LevelCount = Value
        End Set
    End Property

    Friend Property MM10LevelCount() As Integer
        Get
            MM10LevelCount = intMM10LevelCount
        End Get
        Set(ByVal Value As Integer)
            intMM10LevelCount = Value
        End Set
    End Property

    Friend Property MM09LevelCount() As Integer
        Get
            MM09LevelCount = intMM09LevelCount
        End Get
        Set(ByVal Value As Integer)
            intMM09LevelCount = Value
        End Set
    End Property

    Friend Property MM08LevelCount() As Integer
        Get
            MM08LevelCount = intMM08LevelCount
        End Get
        Set(ByVal Value As Integer)
            intMM08LevelCount = Value
        End Set
    End Property

    Friend Property MM07LevelCount() As Integer
        Get
            MM07LevelCount = intMM07LevelCount
        End Get
        Set(ByVal Value As Integer)
            intMM07LevelCount = Value
        End Set
    End Property

    Friend Property MM06LevelCount() As Integer
        Get
            MM06LevelCount = intMM06LevelCount
        End Get
        Set(ByVal Value As Integer)
            intMM06LevelCount = Value
        End Set
    End Property

    Friend Property MM05LevelCount() As Integer
        Get
            MM05LevelCount = intMM05LevelCount
        End Get
        Set(ByVal Value As Integer)
            intMM05LevelCount = Value
        End Set
    End Property

    Friend Property MM04LevelCount() As Integer
        Get
            MM04LevelCount = intMM04LevelCount
        End Get
        Set(ByVal Value As Integer)
            intMM04LevelCount = Value
        End Set
    End Property

    Friend Property MM03LevelCount() As Integer
        Get
            MM03LevelCount = intMM03LevelCount
        End Get
        Set(ByVal Value As Integer)
            intMM03LevelCount = Value
        End Set
    End Property

    Friend Property MM02LevelCount() As Integer
        Get
            MM02LevelCount = intMM02LevelCount
        End Get
        Set(ByVal Value As Integer)
            intMM02LevelCount = Value
        End Set
    End Property

    Friend Property MM01LevelCount() As Integer
        Get
            MM01LevelCount = intMM01LevelCount
        End Get
        Set(ByVal Value As Integer)
            intMM01LevelCount = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds an HTML fragment with one block per intensity level that has felt reports, highest
    ''' level first. Each block holds an icon or Roman numeral label, the level's code text from
    ''' settings, the summed felt count in brackets and the place list. For example, with A at level
    ''' 5 felt 3 times, B at level 5 felt once, C at level 3 felt twice, both flags False and no
    ''' icons set, the result is "&lt;p&gt;&lt;strong&gt;V code [4]:&lt;/strong&gt; A [3], B " +
    ''' newline + "&lt;/p&gt;&lt;strong&gt;III code [2]:&lt;/strong&gt; C [2] " + newline.
    ''' </summary>
    Friend Function CategorisedPlaceNameString() As String
        Dim enumMP As IEnumerator
        Dim objMP As SBPlace

        'Stringbuilders for the strings of the place name list of towns felt at each intensity level...
        Dim sbNamesMM01 As New System.Text.StringBuilder("")
        Dim sbNamesMM02 As New System.Text.StringBuilder("")
        Dim sbNamesMM03 As New System.Text.StringBuilder("")
        Dim sbNamesMM04 As New System.Text.StringBuilder("")
        Dim sbNamesMM05 As New System.Text.StringBuilder("")
        Dim sbNamesMM06 As New System.Text.StringBuilder("")
        Dim sbNamesMM07 As New System.Text.StringBuilder("")
        Dim sbNamesMM08 As New System.Text.StringBuilder("")
        Dim sbNamesMM09 As New System.Text.StringBuilder("")
        Dim sbNamesMM10 As New System.Text.StringBuilder("")
        Dim sbNamesMM11 As New System.Text.StringBuilder("")
        Dim sbNamesMM12 As New System.Text.StringBuilder("")
        Dim sbPara As New System.Text.StringBuilder("")

        'Counters for the number of feels at each intensity level...
        Dim intCtMM01 As Integer = 0
        Dim intCtMM02 As Integer = 0
        Dim intCtMM03 As Integer = 0
        Dim intCtMM04 As Integer = 0
        Dim intCtMM05 As Integer = 0
        Dim intCtMM06 As Integer = 0
        Dim intCtMM07 As Integer = 0
        Dim intCtMM08 As Integer = 0
        Dim intCtMM09 As Integer = 0
        Dim intCtMM10 As Integer = 0
        Dim intCtMM11 As Integer = 0
        Dim intCtMM12 As Integer = 0


        ' Counts the blocks emitted so far; zero means the next block is the first one and follows
        ' the first-block rule.
        Dim intParaCount As Integer = 0

        enumMP = colRecords.GetEnumerator

        ' Positions the enumerator before the first record so the first MoveNext lands on it.
        enumMP.Reset()
        Do While enumMP.MoveNext
            objMP = enumMP.Current
            ' Places with a felt count of zero or less add nothing, neither a name nor a count.
            If (objMP.CountOfFelt > 0) Then
                ' Only levels 1 to 12 match a Case, so a felt place with any other level is left
                ' out of the output entirely.
                Select Case objMP.MMLevel
                    Case 1
                        intCtMM01 = intCtMM01 + objMP.CountOfFelt
                        sbNamesMM01.Append(objMP.PlaceName)
                        ' A bracketed count follows the name only when the place was felt more
                        ' than once; every entry ends with ", ".
                        If (objMP.CountOfFelt > 1) Then
                            sbNamesMM01.Append(" [" & objMP.CountOfFelt.ToString & "], ")
                        Else
                            sbNamesMM01.Append(", ")
                        End If
                    Case 2
                        intCtMM02 = intCtMM02 + objMP.CountOfFelt
                        sbNamesMM02.Append(objMP.PlaceName)
                        If (objMP.CountOfFelt > 1) Then
                            sbNamesMM02.Append(" [" & objMP.CountOfFelt.ToString & "], ")
                        Else
                            sbNamesMM02.Append(", ")
                        End If
                    Case 3
                        intCtMM03 = intCtMM03 + objMP.CountOfFelt
                        sbNamesMM03.Append(objMP.PlaceName)
                        If (objMP.CountOfFelt > 1) Then
                            sbNamesMM03.Append(" [" & objMP.CountOfFelt.ToString & "], ")
                        Else
                            sbNamesMM03.Append(", ")
                        End If
                    Case 4
                        intCtMM04 = intCtMM04 + objMP.CountOfFelt
                        sbNamesMM04.Append(objMP.PlaceName)
                        If (objMP.CountOfFelt > 1) Then
                            sbNamesMM04.Append(" [" & objMP.CountOfFelt.ToString & "], ")
                        Else
                            sbNamesMM04.Append(", ")
                        End If
                    Case 5
                        intCtMM05 = intCtMM05 + objMP.CountOfFelt
                        sbNamesMM05.Append(objMP.PlaceName)
                        If (objMP.CountOfFelt > 1) Then
                            sbNamesMM05.Append(" [" & objMP.CountOfFelt.ToString & "], ")
                        Else
                            sbNamesMM05.Append(", ")
                        End If
                    Case 6
                        intCtMM06 = intCtMM06 + objMP.CountOfFelt
                        sbNamesMM06.Append(objMP.PlaceName)
                        If (objMP.CountOfFelt > 1) Then
                            sbNamesMM06.Append(" [" & objMP.CountOfFelt.ToString & "], ")
                        Else
                            sbNamesMM06.Append(", ")
                        End If
                    Case 7
                        intCtMM07 = intCtMM07 + objMP.CountOfFelt
                        sbNamesMM07.Append(objMP.PlaceName)
                        If (objMP.CountOfFelt > 1) Then
                            sbNamesMM07.Append(" [" & objMP.CountOfFelt.ToString & "], ")
                        Else
                            sbNamesMM07.Append(", ")
                        End If
                    Case 8
                        intCtMM08 = intCtMM08 + objMP.CountOfFelt
                        sbNamesMM08.Append(objMP.PlaceName)
                        If (objMP.CountOfFelt > 1) Then
                            sbNamesMM08.Append(" [" & objMP.CountOfFelt.ToString & "], ")
                        Else
                            sbNamesMM08.Append(", ")
                        End If
                    Case 9
                        intCtMM09 = intCtMM09 + objMP.CountOfFelt
                        sbNamesMM09.Append(objMP.PlaceName)
                        If (objMP.CountOfFelt > 1) Then
                            sbNamesMM09.Append(" [" & objMP.CountOfFelt.ToString & "], ")
                        Else
                            sbNamesMM09.Append(", ")
                        End If
                    Case 10
                        intCtMM10 = intCtMM10 + objMP.CountOfFelt
                        sbNamesMM10.Append(objMP.PlaceName)
                        If (objMP.CountOfFelt > 1) Then
                            sbNamesMM10.Append(" [" & objMP.CountOfFelt.ToString & "], ")
                        Else
                            sbNamesMM10.Append(", ")
                        End If
                    Case 11
                        intCtMM11 = intCtMM11 + objMP.CountOfFelt
                        sbNamesMM11.Append(objMP.PlaceName)
                        If (objMP.CountOfFelt > 1) Then
                            sbNamesMM11.Append(" [" & objMP.CountOfFelt.ToString & "], ")
                        Else
                            sbNamesMM11.Append(", ")
                        End If
                    Case 12
                        intCtMM12 = intCtMM12 + objMP.CountOfFelt
                        sbNamesMM12.Append(objMP.PlaceName)
                        If (objMP.CountOfFelt > 1) Then
                            sbNamesMM12.Append(" [" & objMP.CountOfFelt.ToString & "], ")
                        Else
                            sbNamesMM12.Append(", ")
                        End If
                End Select
            End If
        Loop
        ' Only the local reference is cleared; the records stay in the collection.
        objMP = Nothing

        ' Level 12 is handled first and can only ever be the first block, so it checks just
        ' m_bNoFirstPara and not m_bBlockedParas.
        If (intCtMM12 > 0) Then
            ' Deletes only the comma of the final ", ", leaving a trailing space before the
            ' newline. A positive total means at least one entry ending in ", " was appended, so
            ' the list always has at least two characters here.
            sbNamesMM12.Remove(sbNamesMM12.Length - 2, 1)

            If (m_bNoFirstPara = False) Then sbPara.Append("<p>")
            ' The comparison holds for any setting that is not blank after trimming; a configured
            ' icon replaces the Roman numeral label, and the image is always drawn at 34 by 17
            ' pixels.
            If (My.Settings.WebIcon12.Trim > "") Then
                sbPara.Append("<img src=""" & My.Settings.WebIcon12 & """ width=""34"" height=""17"" class=""alignleft"" /><strong>")
            Else
                sbPara.Append("<strong>XII ")
            End If
            ' The level's code text from settings comes before the bracketed total, and the block
            ' ends with a newline so blocks stay on separate lines even without paragraph tags.
            sbPara.Append(My.Settings.MM12Code & " [" & intCtMM12.ToString & "]:</strong> " & sbNamesMM12.ToString & vbNewLine)
            If (m_bNoFirstPara = False) Then sbPara.Append("</p>")
            intParaCount += 1
        End If

        ' From level 11 down, each block repeats the same steps: trim the list, open a paragraph,
        ' write the icon or Roman numeral, write the code, total and names, then close the
        ' paragraph.
        If (intCtMM11 > 0) Then
            sbNamesMM11.Remove(sbNamesMM11.Length - 2, 1)

            ' The first block emitted, whatever its level, follows NoFirstBlock; every later block
            ' follows BlockedParagraphs.
            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("<p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("<p>")
            End If
            If (My.Settings.WebIcon11.Trim > "") Then
                sbPara.Append("<img src=""" & My.Settings.WebIcon11 & """ width=""34"" height=""17"" class=""alignleft"" /><strong>")
            Else
                sbPara.Append("<strong>XI ")
            End If
            sbPara.Append(My.Settings.MM11Code & " [" & intCtMM11.ToString & "]:</strong> " & sbNamesMM11.ToString & vbNewLine)
            ' Uses the same test as the opening tag, so each <p> gets its matching </p>; this
            ' works because intParaCount is not changed until after the close.
            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("</p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("</p>")
            End If
            ' Incremented only after the closing tag, so that tag is chosen by the same
            ' first-block test as the opening one.
            intParaCount += 1
        End If

        ' For level 10, as for every level, the block is skipped entirely when no felt place has
        ' that level.
        If (intCtMM10 > 0) Then
            sbNamesMM10.Remove(sbNamesMM10.Length - 2, 1)

            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("<p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("<p>")
            End If
            If (My.Settings.WebIcon10.Trim > "") Then
                sbPara.Append("<img src=""" & My.Settings.WebIcon10 & """ width=""34"" height=""17"" class=""alignleft"" /><strong>")
            Else
                sbPara.Append("<strong>X ")
            End If
            sbPara.Append(My.Settings.MM10Code & " [" & intCtMM10.ToString & "]:</strong> " & sbNamesMM10.ToString & vbNewLine)
            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("</p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("</p>")
            End If
            intParaCount += 1
        End If

        ' Level 9 falls back to the label "IX" when its icon setting is blank.
        If (intCtMM09 > 0) Then
            sbNamesMM09.Remove(sbNamesMM09.Length - 2, 1)

            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("<p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("<p>")
            End If
            If (My.Settings.WebIcon09.Trim > "") Then
                sbPara.Append("<img src=""" & My.Settings.WebIcon09 & """ width=""34"" height=""17"" class=""alignleft"" /><strong>")
            Else
                sbPara.Append("<strong>IX ")
            End If
            sbPara.Append(My.Settings.MM09Code & " [" & intCtMM09.ToString & "]:</strong> " & sbNamesMM09.ToString & vbNewLine)
            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("</p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("</p>")
            End If
            intParaCount += 1
        End If

        ' Level 8 falls back to the label "VIII" when its icon setting is blank.
        If (intCtMM08 > 0) Then
            sbNamesMM08.Remove(sbNamesMM08.Length - 2, 1)

            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("<p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("<p>")
            End If
            If (My.Settings.WebIcon08.Trim > "") Then
                sbPara.Append("<img src=""" & My.Settings.WebIcon08 & """ width=""34"" height=""17"" class=""alignleft"" /><strong>")
            Else
                sbPara.Append("<strong>VIII ")
            End If
            sbPara.Append(My.Settings.MM08Code & " [" & intCtMM08.ToString & "]:</strong> " & sbNamesMM08.ToString & vbNewLine)
            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("</p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("</p>")
            End If
            intParaCount += 1
        End If

        ' If no level above 7 had felt places, this block is the first one and its tags follow
        ' NoFirstBlock.
        If (intCtMM07 > 0) Then
            sbNamesMM07.Remove(sbNamesMM07.Length - 2, 1)

            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("<p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("<p>")
            End If
            If (My.Settings.WebIcon07.Trim > "") Then
                sbPara.Append("<img src=""" & My.Settings.WebIcon07 & """ width=""34"" height=""17"" class=""alignleft"" /><strong>")
            Else
                sbPara.Append("<strong>VII ")
            End If
            sbPara.Append(My.Settings.MM07Code & " [" & intCtMM07.ToString & "]:</strong> " & sbNamesMM07.ToString & vbNewLine)
            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("</p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("</p>")
            End If
            intParaCount += 1
        End If

        ' Level 6 falls back to the label "VI" when its icon setting is blank.
        If (intCtMM06 > 0) Then
            sbNamesMM06.Remove(sbNamesMM06.Length - 2, 1)

            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("<p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("<p>")
            End If
            If (My.Settings.WebIcon06.Trim > "") Then
                sbPara.Append("<img src=""" & My.Settings.WebIcon06 & """ width=""34"" height=""17"" class=""alignleft"" /><strong>")
            Else
                sbPara.Append("<strong>VI ")
            End If
            sbPara.Append(My.Settings.MM06Code & " [" & intCtMM06.ToString & "]:</strong> " & sbNamesMM06.ToString & vbNewLine)
            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("</p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("</p>")
            End If
            intParaCount += 1
        End If

        ' Level 5 falls back to the label "V" when its icon setting is blank.
        If (intCtMM05 > 0) Then
            sbNamesMM05.Remove(sbNamesMM05.Length - 2, 1)

            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("<p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("<p>")
            End If
            If (My.Settings.WebIcon05.Trim > "") Then
                sbPara.Append("<img src=""" & My.Settings.WebIcon05 & """ width=""34"" height=""17"" class=""alignleft"" /><strong>")
            Else
                sbPara.Append("<strong>V ")
            End If
            sbPara.Append(My.Settings.MM05Code & " [" & intCtMM05.ToString & "]:</strong> " & sbNamesMM05.ToString & vbNewLine)
            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("</p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("</p>")
            End If
            intParaCount += 1
        End If

        ' Level 4 falls back to the label "IV" when its icon setting is blank.
        If (intCtMM04 > 0) Then
            sbNamesMM04.Remove(sbNamesMM04.Length - 2, 1)

            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("<p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("<p>")
            End If
            If (My.Settings.WebIcon04.Trim > "") Then
                sbPara.Append("<img src=""" & My.Settings.WebIcon04 & """ width=""34"" height=""17"" class=""alignleft"" /><strong>")
            Else
                sbPara.Append("<strong>IV ")
            End If
            sbPara.Append(My.Settings.MM04Code & " [" & intCtMM04.ToString & "]:</strong> " & sbNamesMM04.ToString & vbNewLine)
            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("</p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("</p>")
            End If
            intParaCount += 1
        End If

        ' Level 3 falls back to the label "III" when its icon setting is blank.
        If (intCtMM03 > 0) Then
            sbNamesMM03.Remove(sbNamesMM03.Length - 2, 1)

            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("<p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("<p>")
            End If
            If (My.Settings.WebIcon03.Trim > "") Then
                sbPara.Append("<img src=""" & My.Settings.WebIcon03 & """ width=""34"" height=""17"" class=""alignleft"" /><strong>")
            Else
                sbPara.Append("<strong>III ")
            End If
            sbPara.Append(My.Settings.MM03Code & " [" & intCtMM03.ToString & "]:</strong> " & sbNamesMM03.ToString & vbNewLine)
            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("</p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("</p>")
            End If
            intParaCount += 1
        End If

        ' Level 2 falls back to the label "II" when its icon setting is blank.
        If (intCtMM02 > 0) Then
            sbNamesMM02.Remove(sbNamesMM02.Length - 2, 1)

            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("<p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("<p>")
            End If
            If (My.Settings.WebIcon02.Trim > "") Then
                sbPara.Append("<img src=""" & My.Settings.WebIcon02 & """ width=""34"" height=""17"" class=""alignleft"" /><strong>")
            Else
                sbPara.Append("<strong>II ")
            End If
            sbPara.Append(My.Settings.MM02Code & " [" & intCtMM02.ToString & "]:</strong> " & sbNamesMM02.ToString & vbNewLine)
            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("</p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("</p>")
            End If
            intParaCount += 1
        End If

        ' Level 1 is emitted last, so its block always ends the fragment when present.
        If (intCtMM01 > 0) Then
            sbNamesMM01.Remove(sbNamesMM01.Length - 2, 1)

            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("<p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("<p>")
            End If
            If (My.Settings.WebIcon01.Trim > "") Then
                sbPara.Append("<img src=""" & My.Settings.WebIcon01 & """ width=""34"" height=""17"" class=""alignleft"" /><strong>")
            Else
                sbPara.Append("<strong>I ")
            End If
            sbPara.Append(My.Settings.MM01Code & " [" & intCtMM01.ToString & "]:</strong> " & sbNamesMM01.ToString & vbNewLine)
            If (intParaCount = 0) Then
                If (m_bNoFirstPara = False) Then sbPara.Append("</p>")
            Else
                If (m_bBlockedParas = True) Then sbPara.Append("</p>")
            End If
            intParaCount += 1
        End If

        ' Returns an empty string when no place with a level from 1 to 12 has a positive felt
        ' count.
        CategorisedPlaceNameString = sbPara.ToString
    End Function

    ''' <summary>
    ''' Lists every felt place in collection order, ignoring its level, so unlike the categorised
    ''' version it also includes places whose level is outside 1 to 12. For example, A felt once and
    ''' B felt 3 times give "A, B [3] ".
    ''' </summary>
    Friend Function PlaceNameString() As String
        Dim enumMP As IEnumerator
        Dim objMP As SBPlace
        Dim sbNames As New System.Text.StringBuilder("")

        enumMP = colRecords.GetEnumerator

        enumMP.Reset()
        Do While enumMP.MoveNext
            objMP = enumMP.Current
            ' Places with a felt count of zero or less are skipped, the same as in the categorised
            ' list.
            If (objMP.CountOfFelt > 0) Then
                sbNames.Append(objMP.PlaceName)
                If (objMP.CountOfFelt > 1) Then
                    sbNames.Append(" [" & objMP.CountOfFelt.ToString & "], ")
                Else
                    sbNames.Append(", ")
                End If
            End If
        Loop
        objMP = Nothing
        ' The guard keeps an empty list from being trimmed; otherwise only the last comma goes and
        ' the trailing space stays.
        If (sbNames.Length >= 2) Then sbNames.Remove(sbNames.Length - 2, 1)

        PlaceNameString = sbNames.ToString
    End Function

    Friend Function CountOfFeltReports() As Integer
        Dim intCount As Integer = 0
        CountOfFeltReports = intCount
    End Function

End Class

''' <summary>
''' One place in the collection: its name, intensity level, felt count and a write-once ID that
''' SBPlaces.Add sets to the collection key.
''' </summary>
Friend Class SBPlace
    Private m_strPlaceName As String = ""

    Private m_intMMLevel As Integer = 0
    Private m_intMMMinLevel As Integer = 0
    Private m_intCountOfFelt As Integer = 0
    Private m_ndecLat As Decimal = 0.0
    Private m_ndecLon As Decimal = 0.0

    Private m_strID As String = ""
    ''' <summary>
    ''' Records whether ID has been assigned; starts False, and ID's setter sets it on the first
    ''' write.
    ''' </summary>
    Private m_blnIDSet As Boolean

    Friend Property PlaceName() As String
        Get
            PlaceName = m_strPlaceName
        End Get
        Set(ByVal Value As String)
            m_strPlaceName = Value
        End Set
    End Property

    ''' <summary>
    ''' CategorisedPlaceNameString groups places only by levels 1 to 12; any other value is stored
    ''' but excluded there.
    ''' </summary>
    Friend Property MMLevel() As Integer
        Get
            MMLevel = m_intMMLevel
        End Get
        Set(ByVal value As Integer)
            m_intMMLevel = value
        End Set
    End Property

    Friend Property MMMinLevel() As Integer
        Get
            MMMinLevel = m_intMMMinLevel
        End Get
        Set(ByVal value As Integer)
            m_intMMMinLevel = value
        End Set
    End Property

    ''' <summary>
    ''' Both list methods include the place only when this is above zero, and show it in brackets
    ''' only when it is above one.
    ''' </summary>
    Friend Property CountOfFelt() As Integer
        Get
            CountOfFelt = m_intCountOfFelt
        End Get
        Set(ByVal Value As Integer)
            m_intCountOfFelt = Value
        End Set
    End Property

    ''' <summary>
    ''' Write-once: the first value assigned sticks and later assignments are silently ignored, so
    ''' the ID cannot drift away from the key the record is stored under.
    ''' </summary>
    Friend Property ID() As String
        Get
            ID = m_strID
        End Get
        Set(ByVal Value As String)
            If Me.m_blnIDSet = False Then
                Me.m_blnIDSet = True
                Me.m_strID = Value
            End If
        End Set
    End Property
End Class
