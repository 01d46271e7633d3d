' Turns a centre point, a radius and style choices into a KML circle. The result is either saved
' to a chosen file or written to a temporary file and opened through the shell. Both menu commands
' call CreateCircle, which checks the text boxes, converts the radius from metres to degrees and
' asks GetCircle for the ring points. GetCircle collects those points one at a time through
' AddPoint, splitting them into two arrays when the ring crosses the 180th meridian. CreateCircle
' then builds one Placemark with up to two Polygons, using CreateNode and CreateElement so each
' element takes the root's namespace. Temporary files made by LaunchGE are recorded in m_strFile
' and deleted when the form closes.
Option Explicit On 
Imports System.Xml

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Windows Forms dialogs such as ColorDialog and SaveFileDialog need a single-threaded
    ''' apartment, and Application.Run pumps messages until this form closes.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New frmMain)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' m_strTitle is the caption of every message box, and m_strStartDir is the folder, ending in a
    ''' backslash, where temporary KML files are written.
    ''' </summary>
    Private m_strTitle As String, m_strStartDir As String, m_strVersion As String
    ''' <summary>
    ''' Slot 0 stays unused: LaunchGE appends from index 1, and the Closing handler deletes from
    ''' index 1 upward.
    ''' </summary>
    Private m_strFile(0) As String

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        m_strTitle = "EarthShape"
        Me.Text = m_strTitle
        ' The result is major.minor.build joined by dots, e.g. 2.1.40, with the revision number
        ' left out.
        m_strVersion = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Major & _
            "." & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Minor & _
            "." & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Build

        ' A drive root such as C:\ is three characters long and already ends in a backslash, so
        ' only longer paths get one added, e.g. C:\Work becomes C:\Work\.
        If Len(CurDir) > 3 Then
            m_strStartDir = CurDir() & "\"
        Else
            m_strStartDir = CurDir()
        End If

        cboShape.Items.Add("Circle")
        cboShape.SelectedIndex = 0

        cboStyle.Items.Add("Filled")
        cboStyle.Items.Add("Unfilled")
        ' Setting SelectedIndex raises SelectedIndexChanged, so the fill-colour and height panels
        ' get their starting visibility from the handlers further down.
        cboStyle.SelectedIndex = 0

        cboAltitudeMode.Items.Add("Clamped to ground")
        cboAltitudeMode.Items.Add("Relative to ground")
        cboAltitudeMode.Items.Add("Absolute")
        cboAltitudeMode.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Any failure to delete, such as a viewer still holding the file or the file already gone, is
    ''' swallowed so that closing goes on.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Dim intCount As Integer
        For intCount = 1 To UBound(m_strFile)
            Try
                Kill(m_strFile(intCount))
            Catch
            End Try
        Next intCount

    End Sub

    ''' <summary>
    ''' An empty strKmlFile means the result is opened through LaunchGE; any other value is the path
    ''' to save to. Invalid input shows one warning and writes nothing.
    ''' </summary>
    Private Sub CreateCircle(Optional ByVal strKmlFile As String = "")

        Dim blnIDL As Boolean, dblX As Double, dblY As Double, sngRadius As Single
        Dim dblArc1(,) As Double, dblArc2(,) As Double, strCoordinates As String
        Dim intCount As Integer, intCount1 As Integer, intCount2 As Integer
        Dim xmlDoc As System.Xml.XmlDocument
        Dim xmlRoot As System.Xml.XmlNode
        Dim xmlPlacemark As System.Xml.XmlNode
        Dim xmlMultiGeometry As System.Xml.XmlNode
        Dim xmlLineStyle As System.Xml.XmlNode
        Dim xmlPolygon As System.Xml.XmlNode
        Dim xmlLinearRing As System.Xml.XmlNode
        Dim xmlOuterBoundary As System.Xml.XmlNode
        Dim xmlStyle As System.Xml.XmlNode
        Dim xmlPolyStyle As System.Xml.XmlNode
        Dim strPlacemarkName As String, strPlacemarkDescription As String
        Dim strLineColor As String, strFillColor As String
        Dim strAltitude As String, strMessage As String

        Try
            blnIDL = False
            xmlDoc = New XmlDocument
            strPlacemarkName = txtName.Text.Trim
            If strPlacemarkName = "" Then
                strPlacemarkName = "Circle"
            End If
            strPlacemarkDescription = txtDescription.Text.Trim

            'Circle specifications
            If IsNumeric(txtLongitude.Text) Then
                'OK
                If CSng(txtLongitude.Text) < -180 Or CSng(txtLongitude.Text) > 180 Then
                    ' Messages pile up instead of ending early, so one warning lists every bad
                    ' field at once.
                    strMessage = strMessage & "Longitude must be between -180 and 180." & vbCr & vbLf
                End If
            Else
                strMessage = strMessage & "Invalid longitude." & vbCr & vbLf
            End If
            '
            If IsNumeric(txtLatitude.Text) Then
                'OK
                If CSng(txtLatitude.Text) < -90 Or CSng(txtLatitude.Text) > 90 Then
                    strMessage = strMessage & "Latitude must be between -90 and 90." & vbCr & vbLf
                End If
            Else
                strMessage = strMessage & "Invalid latitude." & vbCr & vbLf
            End If
            '
            If IsNumeric(txtRadius.Text) Then
                'OK
                If CSng(txtRadius.Text) <= 0 Then
                    strMessage = strMessage & "Radius must be > 0." & vbCr & vbLf
                End If
            Else
                strMessage = strMessage & "Invalid radius." & vbCr & vbLf
            End If
            '
            If cboAltitudeMode.SelectedIndex <> 0 And Not IsNumeric(txtHeight.Text) Then
                strMessage = strMessage & "Invalid height." & vbCr & vbLf
            End If

            If strMessage <> "" Then
                MessageBox.Show(strMessage, m_strTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            'Line color
            strLineColor = HexColor(txtLineColor.BackColor, nudOpacity.Value / 100)

            'Fill color
            strFillColor = HexColor(txtFillColor.BackColor, nudOpacity.Value / 100)

            'Altitude
            If cboAltitudeMode.SelectedIndex = 0 Then
                strAltitude = "0"
            Else
                ' CDbl parses in the current culture, and the invariant output keeps a dot as the
                ' decimal separator. For example, 12,5 typed under a comma locale is written as
                ' 12.5, which matters because KML coordinate tuples are separated by commas.
                strAltitude = CDbl(txtHeight.Text.Trim).ToString(CultureInfo.InvariantCulture)
            End If

            'Header
            xmlRoot = xmlDoc.CreateNode(XmlNodeType.Element, "kml", "http://earth.google.com/kml/2.0")
            xmlDoc.AppendChild(xmlRoot)
            ' The root already carries the namespace from CreateNode; this call only writes the
            ' xmlns attribute onto it explicitly.
            CreateAttribute(xmlDoc, xmlRoot, "xmlns", "http://earth.google.com/kml/2.0")

            ' The checks above have already made sure both fields are numeric and in range.
            dblX = CDbl(txtLongitude.Text)
            dblY = CDbl(txtLatitude.Text)

            'Create circle polygon
            xmlPlacemark = CreateNode(xmlDoc, xmlRoot, "Placemark")
            CreateElement(xmlDoc, xmlPlacemark, "name", strPlacemarkName)
            If strPlacemarkDescription <> "" Then
                CreateElement(xmlDoc, xmlPlacemark, "description", strPlacemarkDescription)
            End If
            CreateElement(xmlDoc, xmlPlacemark, "visibility", "1")
            ' The style is written inline in the Placemark, and the line and fill colours share
            ' one opacity value.
            xmlStyle = CreateNode(xmlDoc, xmlPlacemark, "Style")
            xmlLineStyle = CreateNode(xmlDoc, xmlStyle, "LineStyle")
            CreateElement(xmlDoc, xmlLineStyle, "color", strLineColor)
            CreateElement(xmlDoc, xmlLineStyle, "width", "1")
            xmlPolyStyle = CreateNode(xmlDoc, xmlStyle, "PolyStyle")
            CreateElement(xmlDoc, xmlPolyStyle, "color", strFillColor)
            ' Index 0 is Filled. With fill 0 only the outline is drawn, but the fill colour is
            ' still written.
            If cboStyle.SelectedIndex = 0 Then
                CreateElement(xmlDoc, xmlPolyStyle, "fill", "1")
            Else
                CreateElement(xmlDoc, xmlPolyStyle, "fill", "0")
            End If
            xmlMultiGeometry = CreateNode(xmlDoc, xmlPlacemark, "MultiGeometry")

            ' One degree is taken as 111321 metres, so 1000 m becomes about 0.00898 degrees. That
            ' value is used directly for latitude, and GetCircle stretches it for longitude.
            sngRadius = CSng(txtRadius.Text) / 111321! ' meters to degrees

            ' GetCircle fills both arrays from index 1 and leaves an array's upper bound at 0 when
            ' it gets no points.
            GetCircle(dblX, dblY, sngRadius, nudCirclePoints.Value, dblArc1, dblArc2, blnIDL)

            'Add manual wrapped circle segments if the international dateline was crossed
            For intCount1 = 1 To 2
                ' One pass per array: dblArc1 holds points within -180 to 180 and dblArc2 the
                ' wrapped part. An empty array ends the loop, so a circle that does not cross the
                ' dateline gives a single Polygon.
                strCoordinates = ""
                If intCount1 = 1 Then
                    intCount2 = UBound(dblArc1, 2)
                    If intCount2 = 0 Then
                        Exit For
                    End If
                    For intCount = 1 To intCount2
                        ' The format "###0.0#####" keeps one to six decimals, so 10 gives "10.0"
                        ' and -122.123456789 gives "-122.123457". Tuples are
                        ' longitude,latitude,altitude separated by spaces.
                        strCoordinates = strCoordinates & dblArc1(1, intCount).ToString("###0.0#####", CultureInfo.InvariantCulture) & "," & dblArc1(2, intCount).ToString("###0.0#####", CultureInfo.InvariantCulture) & "," & strAltitude & " " 'Longitude,latitude,altitude
                    Next intCount
                    ' Repeating the first point closes the LinearRing, since KML expects its first
                    ' and last coordinates to match.
                    strCoordinates = strCoordinates & dblArc1(1, 1).ToString("###0.0#####", CultureInfo.InvariantCulture) & "," & dblArc1(2, 1).ToString("###0.0#####", CultureInfo.InvariantCulture) & "," & strAltitude & " " 'Repeat FROM/TO
                Else
                    intCount2 = UBound(dblArc2, 2)
                    If intCount2 = 0 Then
                        Exit For
                    End If
                    For intCount = 1 To intCount2
                        strCoordinates = strCoordinates & dblArc2(1, intCount).ToString("###0.0#####", CultureInfo.InvariantCulture) & "," & dblArc2(2, intCount).ToString("###0.0#####", CultureInfo.InvariantCulture) & "," & strAltitude & " " 'Longitude,latitude,altitude
                    Next intCount
                    strCoordinates = strCoordinates & dblArc2(1, 1).ToString("###0.0#####", CultureInfo.InvariantCulture) & "," & dblArc2(2, 1).ToString("###0.0#####", CultureInfo.InvariantCulture) & "," & strAltitude & " " 'Repeat FROM/TO
                End If
                ' Removes the space left after the last tuple.
                strCoordinates = strCoordinates.TrimEnd()
                xmlPolygon = CreateNode(xmlDoc, xmlMultiGeometry, "Polygon")

                'Altitude
                Select Case cboAltitudeMode.SelectedIndex
                    ' Tessellate is on for the two ground-following modes so edges follow the
                    ' terrain, and off for absolute altitude.
                    Case 0
                        'Clamped to ground
                        CreateElement(xmlDoc, xmlPolygon, "altitudeMode", "clampedToGround")
                        CreateElement(xmlDoc, xmlPolygon, "tessellate", "1")
                    Case 1
                        'Relative to ground
                        CreateElement(xmlDoc, xmlPolygon, "altitudeMode", "relativeToGround")
                        CreateElement(xmlDoc, xmlPolygon, "tessellate", "1")
                    Case 2
                        'Absolute
                        CreateElement(xmlDoc, xmlPolygon, "altitudeMode", "absolute")
                        CreateElement(xmlDoc, xmlPolygon, "tessellate", "0")
                End Select

                'Extrude to surface
                If chkExtrude.Checked = True Then
                    ' With extrude on, the polygon is joined down to the ground.
                    CreateElement(xmlDoc, xmlPolygon, "extrude", "1")
                Else
                    CreateElement(xmlDoc, xmlPolygon, "extrude", "0")
                End If

                xmlOuterBoundary = CreateNode(xmlDoc, xmlPolygon, "outerBoundaryIs")
                xmlLinearRing = CreateNode(xmlDoc, xmlOuterBoundary, "LinearRing")
                CreateElement(xmlDoc, xmlLinearRing, "coordinates", strCoordinates) 'Longitude,latitude,altitude
            Next intCount1

            If strKmlFile = "" Then
                LaunchGE(xmlDoc)
            Else
                xmlDoc.Save(strKmlFile)
            End If

        Catch Exp As Exception
            MessageBox.Show("Error creating circle." & vbCr & vbLf & vbCr & vbLf & _
                Exp.Message, m_strTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Passing the parent's NamespaceURI keeps each child in the kml namespace. An empty namespace
    ''' would make XmlDocument write xmlns="" on the child when saving.
    ''' </summary>
    Private Function CreateNode(ByRef doc As XmlDocument, ByRef node As XmlNode, ByVal strName As String) As XmlNode
        Dim xmlNewNode As XmlNode
        xmlNewNode = doc.CreateNode(XmlNodeType.Element, strName, node.NamespaceURI)
        node.AppendChild(xmlNewNode)
        Return xmlNewNode
    End Function

    ''' <summary>
    ''' Works like CreateNode but also sets InnerText, which escapes characters such as &amp; and
    ''' &lt; in the user's name and description.
    ''' </summary>
    Private Function CreateElement(ByRef doc As XmlDocument, ByRef node As XmlNode, ByVal strName As String, ByVal strValue As String) As XmlNode
        Dim xmlNewNode As XmlNode
        xmlNewNode = doc.CreateNode(XmlNodeType.Element, strName, node.NamespaceURI)
        xmlNewNode.InnerText = strValue
        node.AppendChild(xmlNewNode)
        Return xmlNewNode
    End Function

    ''' <summary>
    ''' The attribute is created with no namespace, so its name and value are written as given.
    ''' </summary>
    Private Function CreateAttribute(ByRef doc As XmlDocument, ByRef node As XmlNode, ByVal strName As String, _
        ByVal strValue As String) As XmlAttribute
        Dim xmlAttr As XmlAttribute
        xmlAttr = doc.CreateAttribute(strName)
        xmlAttr.Value = strValue
        node.Attributes.Append(xmlAttr)
        Return xmlAttr
    End Function

    ''' <summary>
    ''' Builds a KML colour in aabbggrr order. Opacity 0.5 gives 0.5*256-1 = 127, or 7F, so pure red
    ''' at 50% becomes 7F0000FF. Opacity 1 gives 255 (FF), and 0 gives -1, clamped to 0.
    ''' </summary>
    Private Function HexColor(ByVal clr As Color, ByVal sngOpacity As Single) As String
        Dim bytOpacity As Byte, strOpacity As String, strR As String, strB As String, strG As String

        ' Assigning the Double result to a Byte rounds it to a whole number.
        bytOpacity = Math.Max(0, (sngOpacity * 256) - 1)
        strOpacity = Hex(bytOpacity)
        strB = Hex(clr.B)
        strG = Hex(clr.G)
        strR = Hex(clr.R)
        ' Hex drops leading zeros, so 10 becomes "A"; each part is padded to two digits to keep
        ' the string eight characters long.
        If strOpacity.Length < 2 Then strOpacity = "0" & strOpacity
        If strB.Length < 2 Then strB = "0" & strB
        If strG.Length < 2 Then strG = "0" & strG
        If strR.Length < 2 Then strR = "0" & strR
        Return strOpacity & strB & strG & strR

    End Function

    Private Sub GetCircle(ByVal dblX As Double, ByVal dblY As Double, ByVal sngRadius As Single, _
        ByVal intPoints As Integer, ByRef dblArc1(,) As Double, ByRef dblArc2(,) As Double, _
        ByRef blnIDL As Boolean)
        'dblX and dblY = center longitude and latitude
        'sngRadius = circle radius in degrees
        'dblArc1 = array filled with circle points within -180 to 180 longitude
        'dblArc2 = array filled with circle points wrapped across the dateline
        'blnIDL = true if the international date line was crossed

        Dim blnOverDateline As Boolean = False
        Dim intPoint As Integer, dblLon As Double, dblLat As Double
        Dim dblLon1 As Double, dblLat1 As Double, dblAngle As Double
        Dim dblLon2 As Double, dblLat2 As Double
        Dim intCount1 As Integer, intCount2 As Integer

        ' The arrays start with upper bound 0 and index 0 unused, which is how CreateCircle
        ' recognises an array that got no points.
        ReDim dblArc1(2, 0)
        ReDim dblArc2(2, 0)
        ' The ring is closed, so the point before the first one is the last one, at angle 0: due
        ' north of the centre.
        dblLon1 = dblX
        dblLat1 = dblY + sngRadius
        ' Steps from the last angle down to 0. With 4 points the angles are 270, 180, 90 and 0
        ' degrees, i.e. west, south, east and north, so the ring runs counterclockwise.
        For intPoint = intPoints To 1 Step -1

            ' 360 / intPoints is floating-point division, so point counts that do not divide 360
            ' still space the points evenly.
            dblAngle = ((360 / intPoints) * (intPoint - 1)) * (3.141593 / 180)
            dblLat = dblY + Math.Cos(dblAngle) * sngRadius
            Dim sngScale As Single
            ' A degree of longitude shrinks by the cosine of latitude, so the east-west offset is
            ' divided by this scale. At latitude 60 the scale is 0.5 and the offset doubles.
            sngScale = Math.Cos((dblLat) * Math.PI / 180)
            ' Tan times Cos equals Sin, so the east offset is radius·sin(angle)/scale, using the
            ' point's own latitude for the scale.
            dblLon = dblX + (Math.Tan(dblAngle) * (Math.Cos(dblAngle) * sngRadius)) / sngScale

            'Save point in the appropriate array
            '
            If dblLon >= -180 And dblLon <= 180 Then
                '
                If blnOverDateline = True Then
                    'Insert a polygon point at the dateline to preserve circle shape in GE
                    '
                    'Calculate position
                    blnOverDateline = False
                    ' On re-entering the range, the boundary is on the side of the current point.
                    ' Latitude is interpolated linearly: going from 181 to 179 gives the fraction
                    ' (180-181)/(179-181) = 0.5.
                    dblLon2 = Math.Sign(dblLon) * 180
                    dblLat2 = dblLat1 + ((dblLat - dblLat1) * ((dblLon2 - dblLon1) / (dblLon - dblLon1)))
                    ' While outside the range only dblArc2 grows, so dblArc1's last point is the
                    ' boundary point added on leaving, and dblArc2(1, 1) is the mirrored point.
                    ' Reusing their longitudes closes both pieces along the meridian.
                    Call AddPoint(dblArc1, intCount1, dblArc1(1, intCount1), dblLat2)
                    Call AddPoint(dblArc2, intCount2, dblArc2(1, 1), dblLat2)
                End If
                Call AddPoint(dblArc1, intCount1, dblLon, dblLat)
                '
            Else
                '
                If blnOverDateline = False Then
                    'Insert a polygon point at the dateline to preserve circle shape in GE
                    '
                    'Calculate position
                    blnOverDateline = True
                    blnIDL = True
                    ' On leaving the range, the boundary is on the side of the previous in-range
                    ' point, e.g. 180 when stepping from 179 to 182.
                    dblLon2 = Math.Sign(dblLon1) * 180
                    dblLat2 = dblLat1 + ((dblLat - dblLat1) * ((dblLon2 - dblLon1) / (dblLon - dblLon1)))
                    Call AddPoint(dblArc1, intCount1, dblLon2, dblLat2)
                    ' The same crossing point, mirrored to the other side of the dateline, starts
                    ' the wrapped piece.
                    Call AddPoint(dblArc2, intCount2, -dblLon2, dblLat2)
                End If
                ' Brings the longitude back into range on the other side: 182 becomes (360-182)*-1
                ' = -178, and -183 becomes 177.
                Call AddPoint(dblArc2, intCount2, (360 - Math.Abs(dblLon)) * -Math.Sign(dblLon), dblLat)
            End If
            ' The previous point is kept unwrapped, so the next interpolation measures straight
            ' across the boundary.
            dblLon1 = dblLon
            dblLat1 = dblLat

        Next intPoint

    End Sub

    ''' <summary>
    ''' Appends one point and grows the array by one each call. ReDim Preserve can only resize the
    ''' last dimension, so points run along the second dimension, with row 1 for longitude and row 2
    ''' for latitude.
    ''' </summary>
    Private Sub AddPoint(ByRef dblData(,) As Double, ByRef intCount As Integer, ByVal dblX As Double, _
        ByVal dblY As Double)
        '
        intCount = intCount + 1
        ReDim Preserve dblData(2, intCount)
        dblData(1, intCount) = dblX
        dblData(2, intCount) = dblY

    End Sub

    ''' <summary>
    ''' UseShellExecute opens the file with whatever program is registered for .kml, not with a
    ''' fixed executable.
    ''' </summary>
    Private Sub LaunchGE(ByRef doc As XmlDocument)
        Dim intNext As Integer
        intNext = UBound(m_strFile) + 1
        ReDim Preserve m_strFile(intNext)
        ' Each temporary file is recorded in m_strFile so that closing the form deletes it. The
        ' name is built from the date and time down to the millisecond.
        m_strFile(intNext) = m_strStartDir & Now.ToString("yyyyMMddHHmmssfff") & ".kml"
        doc.Save(m_strFile(intNext))
        Dim psi As New ProcessStartInfo(m_strFile(intNext))
        psi.UseShellExecute = True
        System.Diagnostics.Process.Start(psi)
    End Sub

    Private Sub miFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFileExit.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Cancelling the dialog writes nothing. Otherwise the chosen path goes to CreateCircle, which
    ''' saves there instead of launching a viewer.
    ''' </summary>
    Private Sub miCreateKML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCreateKML.Click
        Dim dlgSave As New SaveFileDialog, strFileName As String

        dlgSave.Title = "Save As"
        dlgSave.DefaultExt = "kml"
        dlgSave.Filter = "KML (*.kml)|*.kml|All Files (*.*)|*.*"
        dlgSave.FilterIndex = 1
        If dlgSave.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If
        strFileName = dlgSave.FileName

        CreateCircle(strFileName)

    End Sub

    ''' <summary>
    ''' An empty path makes CreateCircle write a temporary file and open it through LaunchGE.
    ''' </summary>
    Private Sub miCreateGE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCreateGE.Click

        CreateCircle("")

    End Sub

    ''' <summary>
    ''' The icon is read from a resource embedded in the assembly, and the dialog is shown modally
    ''' with this form as owner.
    ''' </summary>
    Private Sub miHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miHelpAbout.Click
        Dim dlgAbout As New frmAbout

        dlgAbout.ProgramName = m_strTitle
        dlgAbout.IconStream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("ZalbeTra.EarthShape.ico")
        dlgAbout.lblLicense.Visible = False
        dlgAbout.ShowDialog(Me)

    End Sub

    ''' <summary>
    ''' The panel is hidden first, so only the relative and absolute modes show it, and the label
    ''' tells whether the height is above ground or an elevation.
    ''' </summary>
    Private Sub cboAltitudeMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAltitudeMode.SelectedIndexChanged

        Me.pnlHeight.Visible = False

        Select Case cboAltitudeMode.SelectedIndex
            Case 0
                'Clamped to ground
            Case 1
                'Relative to ground
                Me.pnlHeight.Visible = True
                Me.lblHeight.Text = "Height AGL"
            Case 2
                'Absolute
                Me.pnlHeight.Visible = True
                Me.lblHeight.Text = "Elevation"
        End Select

    End Sub

    ''' <summary>
    ''' Opens the link through the shell, which passes it to the default handler.
    ''' </summary>
    Private Sub llWebsite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        Process.Start("http://www.vendor.example")

    End Sub

    ''' <summary>
    ''' One handler serves both buttons. The colour is stored as the BackColor of the matching text
    ''' box, where CreateCircle reads it through HexColor, and cancelling keeps the old colour.
    ''' </summary>
    Private Sub SelectColor(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLineColor.Click, btnFillColor.Click

        Dim dlgColor As New ColorDialog

        If dlgColor.ShowDialog = DialogResult.OK Then
            If sender.Equals(btnLineColor) Then
                txtLineColor.BackColor = dlgColor.Color
            ElseIf sender.Equals(btnFillColor) Then
                txtFillColor.BackColor = dlgColor.Color
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only the fill-colour panel is hidden for Unfilled; CreateCircle still writes the fill
    ''' colour, with fill set to 0.
    ''' </summary>
    Private Sub cboStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStyle.SelectedIndexChanged

        If cboStyle.SelectedIndex = 0 Then
            'Filled
            pnlFillColor.Visible = True
        Else
            'Unfilled
            pnlFillColor.Visible = False
        End If

    End Sub

End Class
