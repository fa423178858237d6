' Creates a desktop shortcut to the program's executable, and draws FTIR markers on National
' Instruments scatter graphs hosted by the Scan and EmeOil forms. Each drawing routine clones a
' preconfigured template annotation or cursor from its form. It then fills in the copy's position,
' tag, tooltip, caption and color, and adds it to one graph's Annotations or Cursors collection.
' The tag groups markers by application number, while the tooltip holds the point's coordinates as
' text. The module keeps no fields of its own, so every routine depends on the forms and their
' templates existing when it is called.
Imports System.Math
Imports IWshRuntimeLibrary
Imports NationalInstruments
Imports NationalInstruments.Controls
Imports NationalInstruments.Controls.Primitives
Imports NationalInstruments.UI
Imports System.Threading.Thread
Module ModuleFTIR
    Public Sub CreateFTIRShortcut()
        Const classid As String = "72C24DD5-D70A-438B-8A42-98424B88AFB8"
        ' The object created for the ProgId WScript.Shell is cast to WshShell. The cast throws if the
        ' created object is not one.
        Dim clsid As New Guid(classid)
        Dim shell As WshShell = CType(CreateObject("WScript.Shell"), WshShell)

        Dim deskDir As String
        ' Resolves the desktop folder of the user running the program, so the shortcut lands on
        ' that user's desktop.
        deskDir = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

        Dim iconPath As String
        iconPath = App_Path() & "\GFIco.ico"

        ' CreateShortcut only builds the shortcut object in memory for this .lnk path; nothing is
        ' written to disk until Save is called below.
        Dim shortcut As WshShortcut = CType(shell.CreateShortcut(deskDir & "\SelladexFtir.lnk"), WshShortcut)
        With shortcut
            ' App_Path() and the file names are joined with a literal backslash, so App_Path()
            ' must return a folder without a trailing separator.
            .TargetPath = App_Path() & "\PelvoVex.exe -FTIR"
            .WindowStyle = 1 '1=normal;3=maximized;7=minimized
            .IconLocation = App_Path() & "\GFIco.ico"
            .Arguments = ""
            ' Save writes the .lnk file at the path given above, replacing a shortcut already
            ' there.
            .Save()
        End With
        shell = Nothing
        shortcut = Nothing
    End Sub

    ''' <summary>
    ''' Returns the fixed value 8 on every call, with no input or state involved.
    ''' </summary>
    Function TransFormIdx() As Integer
        TransFormIdx = 8
    End Function

#Region "FTIR Annotations"

    ''' <summary>
    ''' Places a captioned marker at (X, Y) on Scan.ScatterGraph1, using FTIRPointAnnotation1 as the
    ''' look; optional shifts move the caption and LineVisible can hide the arrow and shape.
    ''' </summary>
    Sub FTIR_DrawAnnotation(X As Double, Y As Double, Caption As String, CaptionForeColor As System.Drawing.Color, ByVal ApplicationNumber As Integer, Optional ByVal XShift As Integer = 0, Optional ByVal YShift As Integer = 0, Optional ByVal LineVisible As Boolean = True)

        ' Declared As Object, so members are bound at run time; that is why lowercase names like
        ' visible and caption work, and a misspelt member fails only when the line runs.
        Dim NewXYAnn As Object
        NewXYAnn = Scan.FTIRPointAnnotation1.Clone
        NewXYAnn.visible = True
        ' For example, ApplicationNumber 3 yields the tag "FTIRApplication3", so every marker
        ' drawn for one application shares one tag string.
        NewXYAnn.Tag = "FTIRApplication" & ApplicationNumber
        NewXYAnn.SetPosition(X, Y)
        ' X and Y are turned into text with the current number format, e.g. X = 1745 and Y = 2
        ' give "1745,2".
        NewXYAnn.tooltip = X & "," & Y  'is used to find the correct annotation
        NewXYAnn.caption = Caption 'this is the x location
        NewXYAnn.captionforecolor = CaptionForeColor
        ' With LineVisible False both the arrow and the marker shape are hidden, leaving only the
        ' caption at the point.
        If Not LineVisible Then
            NewXYAnn.arrowlinestyle = LineStyle.None
            NewXYAnn.ShapeStyle = ShapeStyle.None
        End If

        Scan.ScatterGraph1.Annotations.Add(NewXYAnn)


        ' The default offset (-18, -34) applies only when both shifts are zero; if either is
        ' nonzero both given values are used, so XShift = 0, YShift = 10 yields (0, 10), not (-18,
        ' 10).
        If XShift = 0 And YShift = 0 Then 'du default we are positioning it under the cursor
            NewXYAnn.CaptionAlignment = New AnnotationCaptionAlignment(BoundsAlignment.None, -18, -34)
        Else
            NewXYAnn.CaptionAlignment = New AnnotationCaptionAlignment(BoundsAlignment.None, XShift, YShift)
        End If

    End Sub

    ''' <summary>
    ''' Same steps as FTIR_DrawAnnotation, but clones FTIRPointAnnotation2, so the marker takes that
    ''' template's appearance.
    ''' </summary>
    Sub FTIR_DrawAnnotationMinor(X As Double, Y As Double, Caption As String, CaptionForeColor As System.Drawing.Color, ByVal ApplicationNumber As Integer, Optional ByVal XShift As Integer = 0, Optional ByVal YShift As Integer = 0, Optional ByVal LineVisible As Boolean = True)

        Dim NewXYAnn As Object
        NewXYAnn = Scan.FTIRPointAnnotation2.Clone
        NewXYAnn.visible = True
        NewXYAnn.Tag = "FTIRApplication" & ApplicationNumber
        NewXYAnn.SetPosition(X, Y)
        NewXYAnn.tooltip = X & "," & Y  'is used to find the correct annotation
        NewXYAnn.caption = Caption 'this is the x location
        NewXYAnn.captionforecolor = CaptionForeColor
        If Not LineVisible Then
            NewXYAnn.arrowlinestyle = LineStyle.None
            NewXYAnn.ShapeStyle = ShapeStyle.None
        End If

        Scan.ScatterGraph1.Annotations.Add(NewXYAnn)


        If XShift = 0 And YShift = 0 Then 'du default we are positioning it under the cursor
            NewXYAnn.CaptionAlignment = New AnnotationCaptionAlignment(BoundsAlignment.None, -18, -34)
        Else
            NewXYAnn.CaptionAlignment = New AnnotationCaptionAlignment(BoundsAlignment.None, XShift, YShift)
        End If

    End Sub
    ''' <summary>
    ''' Same steps as FTIR_DrawAnnotationMinor, but the template and the target graph both belong to
    ''' the EmeOil form, and the copy goes onto its ScatterGraph1.
    ''' </summary>
    Sub FTIR_DrawAnnotationMinorEmeOil(X As Double, Y As Double, Caption As String, CaptionForeColor As System.Drawing.Color, ByVal ApplicationNumber As Integer, Optional ByVal XShift As Integer = 0, Optional ByVal YShift As Integer = 0, Optional ByVal LineVisible As Boolean = True)

        Dim NewXYAnn As Object
        NewXYAnn = EmeOil.FTIRPointAnnotation2.Clone
        NewXYAnn.visible = True
        NewXYAnn.Tag = "FTIRApplication" & ApplicationNumber
        NewXYAnn.SetPosition(X, Y)
        NewXYAnn.tooltip = X & "," & Y  'is used to find the correct annotation
        NewXYAnn.caption = Caption 'this is the x location
        NewXYAnn.captionforecolor = CaptionForeColor
        If Not LineVisible Then
            NewXYAnn.arrowlinestyle = LineStyle.None
            NewXYAnn.ShapeStyle = ShapeStyle.None
        End If

        EmeOil.ScatterGraph1.Annotations.Add(NewXYAnn)


        If XShift = 0 And YShift = 0 Then 'du default we are positioning it under the cursor
            NewXYAnn.CaptionAlignment = New AnnotationCaptionAlignment(BoundsAlignment.None, -18, -34)
        Else
            NewXYAnn.CaptionAlignment = New AnnotationCaptionAlignment(BoundsAlignment.None, XShift, YShift)
        End If

    End Sub
    ''' <summary>
    ''' Differs from the previous routine only in its target: the copy goes onto
    ''' EmeOil.ScatterGraph2, while the template is still the one on EmeOil.
    ''' </summary>
    Sub FTIR_DrawAnnotationMinorEmeOil2(X As Double, Y As Double, Caption As String, CaptionForeColor As System.Drawing.Color, ByVal ApplicationNumber As Integer, Optional ByVal XShift As Integer = 0, Optional ByVal YShift As Integer = 0, Optional ByVal LineVisible As Boolean = True)

        Dim NewXYAnn As Object
        NewXYAnn = EmeOil.FTIRPointAnnotation2.Clone
        NewXYAnn.visible = True
        NewXYAnn.Tag = "FTIRApplication" & ApplicationNumber
        NewXYAnn.SetPosition(X, Y)
        NewXYAnn.tooltip = X & "," & Y  'is used to find the correct annotation
        NewXYAnn.caption = Caption 'this is the x location
        NewXYAnn.captionforecolor = CaptionForeColor
        If Not LineVisible Then
            NewXYAnn.arrowlinestyle = LineStyle.None
            NewXYAnn.ShapeStyle = ShapeStyle.None
        End If

        EmeOil.ScatterGraph2.Annotations.Add(NewXYAnn)


        If XShift = 0 And YShift = 0 Then 'du default we are positioning it under the cursor
            NewXYAnn.CaptionAlignment = New AnnotationCaptionAlignment(BoundsAlignment.None, -18, -34)
        Else
            NewXYAnn.CaptionAlignment = New AnnotationCaptionAlignment(BoundsAlignment.None, XShift, YShift)
        End If

    End Sub

    ''' <summary>
    ''' Has no shift or line options: the arrow line is always hidden and the caption is placed with
    ''' Auto bounds alignment, offset (0, -150).
    ''' </summary>
    Sub FTIR_DrawAnnotation2(X As Double, Y As Double, Caption As String, CaptionForeColor As System.Drawing.Color, ByVal ApplicationNumber As Integer)

        Dim NewXYAnn As Object
        NewXYAnn = Scan.FTIRPointAnnotation1.Clone
        NewXYAnn.visible = True
        NewXYAnn.Tag = "FTIRApplication" & ApplicationNumber
        NewXYAnn.SetPosition(X, Y)
        NewXYAnn.tooltip = X & "," & Y  'is used to find the correct annotation
        NewXYAnn.caption = Caption 'this is the x location
        NewXYAnn.arrowlinestyle = LineStyle.None
        NewXYAnn.captionforecolor = CaptionForeColor
        Scan.ScatterGraph1.Annotations.Add(NewXYAnn)
        NewXYAnn.CaptionAlignment = New AnnotationCaptionAlignment(BoundsAlignment.Auto, 0, -150)

    End Sub
    ''' <summary>
    ''' Clones FTIRPointAnnotation3 and forces an oval shape with no arrow line, with the caption
    ''' offset as in FTIR_DrawAnnotation2.
    ''' </summary>
    Sub FTIR_DrawLine(X As Double, Y As Double, Caption As String, CaptionForeColor As System.Drawing.Color, ByVal ApplicationNumber As Integer)

        Dim NewXYAnn As Object
        NewXYAnn = Scan.FTIRPointAnnotation3.Clone

        NewXYAnn.visible = True
        NewXYAnn.Tag = "FTIRApplication" & ApplicationNumber
        NewXYAnn.SetPosition(X, Y)
        NewXYAnn.tooltip = X & "," & Y  'is used to find the correct annotation
        NewXYAnn.caption = Caption  'this is the x location
        NewXYAnn.arrowlinestyle = LineStyle.None
        NewXYAnn.captionforecolor = CaptionForeColor

        NewXYAnn.arrowlinestyle = LineStyle.None
        NewXYAnn.ShapeStyle = ShapeStyle.Oval

        Scan.ScatterGraph1.Annotations.Add(NewXYAnn)
        NewXYAnn.CaptionAlignment = New AnnotationCaptionAlignment(BoundsAlignment.Auto, 0, -150)

    End Sub
    ''' <summary>
    ''' Adds a cursor rather than an annotation, to the graph's Cursors collection; every copy gets
    ''' the same tag, "LocationCursor", with no application number.
    ''' </summary>
    Sub FTIR_LocLine(X As Double)

        Dim NewLineAnn As Object
        NewLineAnn = Scan.LocationCursor.Clone()
        NewLineAnn.visible = True
        NewLineAnn.tag = "LocationCursor"
        NewLineAnn.xposition = X
        ' Y is always 0, so calls differ only in the X position they place the cursor at.
        NewLineAnn.yposition = 0

        Scan.ScatterGraph1.Cursors.Add(NewLineAnn)

    End Sub
    ''' <summary>
    ''' Clones FTIRPointAnnotation4 and always tags it "FTIRApplication1", grouping these markers
    ''' with application 1's; no caption text is set, so Vari colors whatever caption the template
    ''' carries.
    ''' </summary>
    Sub FTIR_DrawLineEndpoint(X As Double, Y As Double, Leveys As Integer, Korkeus As Integer, Vari As System.Drawing.Color)

        Dim NewXYAnn As Object
        NewXYAnn = Scan.FTIRPointAnnotation4.Clone
        NewXYAnn.visible = True
        NewXYAnn.Tag = "FTIRApplication1"
        NewXYAnn.SetPosition(X, Y)
        NewXYAnn.tooltip = X & "," & Y  'is used to find the correct annotation
        NewXYAnn.arrowlinestyle = LineStyle.None
        NewXYAnn.captionforecolor = Vari
        Scan.ScatterGraph1.Annotations.Add(NewXYAnn)

    End Sub

#End Region

End Module
