Imports System.Reflection

' Drives the real frmMain as the program shows it: its own controls are found by name, and its
' private methods and fields are reached by reflection.
Public Class frmMainTests

    ''' <summary>
    ''' Show raises Load, so the form's own setup has run and its controls hold their start values
    ''' before a test touches them; every test closes the form again.
    ''' </summary>
    Private Shared Function ShowMain() As frmMain
        Dim frm As New frmMain
        frm.Show()
        Return frm
    End Function

    ''' <summary>
    ''' Searches nested containers too and takes the first match, so a name that is not found throws
    ''' IndexOutOfRangeException; the Object result lets tests set Text, Value or Checked late
    ''' bound.
    ''' </summary>
    Private Shared Function Ctl(ByVal frm As Form, ByVal strName As String) As Object
        Return frm.Controls.Find(strName, True)(0)
    End Function

    Private Shared Function Items(ByVal frm As Form, ByVal strName As String) As String()
        Return CType(Ctl(frm, strName), ComboBox).Items.Cast(Of String)().ToArray()
    End Function

    ''' <summary>
    ''' Looks up a non-public instance method by name and runs it on the form; an exception thrown
    ''' inside it reaches the caller wrapped in TargetInvocationException.
    ''' </summary>
    Private Shared Function CallPrivate(ByVal frm As frmMain, ByVal strName As String, ByVal ParamArray objArgs() As Object) As Object
        Return GetType(frmMain).GetMethod(strName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, objArgs)
    End Function

    <Fact()> _
    Public Sub Start_ShowsTitleIconAndChoices()
        Dim frm As frmMain = ShowMain()
        Try
            Assert.Equal("EarthShape", frm.Text)
            Assert.NotNull(frm.Icon)
            Assert.Equal({"Circle"}, Items(frm, "cboShape"))
            Assert.Equal({"Filled", "Unfilled"}, Items(frm, "cboStyle"))
            Assert.Equal({"Clamped to ground", "Relative to ground", "Absolute"}, Items(frm, "cboAltitudeMode"))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact()> _
    Public Sub SaveToKml_CircleOverDatelineGivesTwoClosedPolygons()
        Dim frm As frmMain = ShowMain()
        Dim strFile As String = System.IO.Path.GetTempFileName()
        Try
            Ctl(frm, "txtLongitude").Text = "179.9"
            Ctl(frm, "txtLatitude").Text = "10"
            Ctl(frm, "txtRadius").Text = "50000"
            Ctl(frm, "txtName").Text = "Ring"
            ' KML colors are aabbggrr hex: red 10, green 20, blue 30 with opacity 50 become
            ' 7F1E140A, that is alpha 127, then blue 1E, green 14 and red 0A.
            Ctl(frm, "txtLineColor").BackColor = Color.FromArgb(10, 20, 30)
            Ctl(frm, "txtFillColor").BackColor = Color.Red
            Ctl(frm, "nudOpacity").Value = 50
            ' Index 1 of cboStyle is Unfilled and index 2 of cboAltitudeMode is Absolute, as
            ' listed in the start test; they produce fill 0 and altitudeMode absolute below.
            Ctl(frm, "cboStyle").SelectedIndex = 1
            Ctl(frm, "cboAltitudeMode").SelectedIndex = 2
            Ctl(frm, "txtHeight").Text = "250"
            Ctl(frm, "chkExtrude").Checked = True

            ' CreateCircle writes the KML to the given file; a center at 179.9 with this radius
            ' reaches past longitude 180, so the circle must be split into two polygons.
            CallPrivate(frm, "CreateCircle", strFile)

            Dim xmlDoc As New XmlDocument
            xmlDoc.Load(strFile)
            Dim xmlPlacemark As XmlNode = xmlDoc("kml")("Placemark")
            Assert.Equal("Ring", xmlPlacemark("name").InnerText)
            Assert.Null(xmlPlacemark("description"))
            Assert.Equal("7F1E140A", xmlPlacemark("Style")("LineStyle")("color").InnerText)
            ' Red has no blue or green, so its aabbggrr form is 0000FF after the same 7F alpha.
            Assert.Equal("7F0000FF", xmlPlacemark("Style")("PolyStyle")("color").InnerText)
            Assert.Equal("0", xmlPlacemark("Style")("PolyStyle")("fill").InnerText)

            Dim xmlPolygons As XmlNodeList = AssertDatelineRings(xmlDoc, "250")
            For Each xmlPolygon As XmlNode In xmlPolygons
                Assert.Equal("absolute", xmlPolygon("altitudeMode").InnerText)
                Assert.Equal("0", xmlPolygon("tessellate").InnerText)
                Assert.Equal("1", xmlPolygon("extrude").InnerText)
            Next
            ' The first ring stays east of the date line, the wrapped one lies west of it.
            Assert.StartsWith("179.", xmlPolygons(0).LastChild.InnerText)
            Assert.StartsWith("-1", xmlPolygons(1).LastChild.InnerText)

            ' The first point of this ring lies past the date line, and the user's numbers have a
            ' decimal comma: the KML still holds plain points with decimal points.
            Dim ciCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
            ' de-DE reads a comma as the decimal separator; the thread culture is put back in
            ' Finally so later code and tests parse as before.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            Try
                Ctl(frm, "txtLongitude").Text = "-179,99"
                Ctl(frm, "txtHeight").Text = "12,5"
                CallPrivate(frm, "CreateCircle", strFile)
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = ciCulture
            End Try
            ' CreateCircle overwrote the same temporary file, so reloading it checks only the
            ' second circle.
            xmlDoc.Load(strFile)
            AssertDatelineRings(xmlDoc, "12.5")
        Finally
            frm.Close()
            System.IO.File.Delete(strFile)
        End Try
    End Sub

    ' Two closed rings, each with its own edge along the date line, and every point within a
    ' degree of it, as longitude,latitude,altitude.
    Private Shared Function AssertDatelineRings(ByVal xmlDoc As XmlDocument, ByVal strAltitude As String) As XmlNodeList
        ' Counts Polygon elements anywhere in the document, not just under the Placemark.
        Dim xmlPolygons As XmlNodeList = xmlDoc.GetElementsByTagName("Polygon")
        Assert.Equal(2, xmlPolygons.Count)
        For Each xmlPolygon As XmlNode In xmlPolygons
            Dim strPoints() As String = xmlPolygon("outerBoundaryIs")("LinearRing")("coordinates").InnerText.Split(" "c)
            Assert.True(strPoints.Length > 4)
            ' A closed ring repeats its first point at the end, so more than four points leaves at
            ' least four distinct corners.
            Assert.Equal(strPoints(0), strPoints(strPoints.Length - 1))
            ' Skip(1) drops the first point, which the closing point repeats, so points on ±180
            ' are counted once; exactly two of them form the edge along the date line.
            Assert.Equal(2, strPoints.Skip(1).Count(Function(strPoint) Math.Abs(CDbl(strPoint.Split(","c)(0))) = 180))
            For Each strPoint As String In strPoints
                Dim strParts() As String = strPoint.Split(","c)
                Assert.Equal(3, strParts.Length)
                Assert.InRange(Math.Abs(CDbl(strParts(0))), 179.0, 180.0)
                ' The altitude is compared as text, so 12.5 proves the KML uses a decimal point
                ' whatever culture the number was typed in.
                Assert.Equal(strAltitude, strParts(2))
            Next
        Next
        Return xmlPolygons
    End Function

    <Fact()> _
    Public Sub FillStyleAndAltitudeMode_ShowAndHidePanels()
        Dim frm As frmMain = ShowMain()
        Try
            Assert.True(Ctl(frm, "pnlFillColor").Visible)
            Assert.False(Ctl(frm, "pnlHeight").Visible)

            Ctl(frm, "cboStyle").SelectedIndex = 1
            Assert.False(Ctl(frm, "pnlFillColor").Visible)
            Ctl(frm, "cboStyle").SelectedIndex = 0
            Assert.True(Ctl(frm, "pnlFillColor").Visible)

            Ctl(frm, "cboAltitudeMode").SelectedIndex = 1
            Assert.True(Ctl(frm, "pnlHeight").Visible)
            Assert.Equal("Height AGL", Ctl(frm, "lblHeight").Text)
            Ctl(frm, "cboAltitudeMode").SelectedIndex = 2
            Assert.True(Ctl(frm, "pnlHeight").Visible)
            Assert.Equal("Elevation", Ctl(frm, "lblHeight").Text)
            Ctl(frm, "cboAltitudeMode").SelectedIndex = 0
            Assert.False(Ctl(frm, "pnlHeight").Visible)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact()> _
    Public Sub Closing_DeletesRecordedTemporaryFiles()
        Dim frm As frmMain = ShowMain()
        Dim xmlDoc As New XmlDocument
        xmlDoc.LoadXml("<kml/>")
        Try
            ' Under Mono the shell cannot open the file and LaunchGE throws after saving it.
            CallPrivate(frm, "LaunchGE", xmlDoc)
        Catch
        End Try
        ' LaunchGE is expected to record the saved file in m_strFile; after one launch the array
        ' holds two entries and the second is the file just written.
        Dim strFiles() As String = GetType(frmMain).GetField("m_strFile", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
        Assert.Equal(2, strFiles.Length)
        Assert.True(System.IO.File.Exists(strFiles(1)))

        ' Closing the form must delete the recorded temporary file.
        frm.Close()

        Assert.False(System.IO.File.Exists(strFiles(1)))
    End Sub

End Class
