' Sets the text colours on the Scan form for one of four schemes and records two FTIR drawing
' colours in shared variables. Every routine writes the same three control groups: header labels,
' data labels and text boxes, and link labels. ChangeLabelColors takes the header, data and link
' colours as ARGB integers. LightLabelSet, DarkLabelSet and VeryDarkLabelSet use fixed named
' colours. No routine reads any current colour, so the last one called decides what is shown, and
' they can be called in any order.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Math
Imports System.IO.Ports
Imports NationalInstruments
Imports Microsoft.Win32.SafeHandles
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Drawing.Imaging
Imports System.Drawing


Partial Module Module1

    ''' <summary>
    ''' Turns each integer into a colour with Color.FromArgb, which reads the value as 32-bit ARGB
    ''' with alpha in the top byte. So -16777216 (&amp;HFF000000) gives opaque black, while
    ''' &amp;HFF0000 has alpha zero and gives a fully transparent red. Values saved with
    ''' Color.ToArgb round-trip exactly. Like the other routines, it sets controls on the Scan form,
    ''' so it belongs on the thread that owns that form.
    ''' </summary>
    Sub ChangeLabelColors(ByVal HeaderColor As Integer, ByVal DataColor As Integer, ByVal LinkColor As Integer)

        ' Header group: the same 23 labels, in the same order, appear in every scheme routine. A
        ' label added here must also be added to the other three routines, or it keeps whatever
        ' colour it had before.
        Scan.Label14.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label22.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label15.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label16.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label18.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label72.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label20.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label8.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label74.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label24.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label26.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label6.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label40.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label38.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label30.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label60.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label37.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label31.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label65.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label33.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label35.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label71.ForeColor = Color.FromArgb(HeaderColor)
        Scan.Label28.ForeColor = Color.FromArgb(HeaderColor)


        ' Data group: 20 labels plus TextBox1 and TextBox2. Setting a text box's ForeColor changes
        ' only its text colour, not its background.
        Scan.Label39.ForeColor = Color.FromArgb(DataColor)
        Scan.Label41.ForeColor = Color.FromArgb(DataColor)
        Scan.Label23.ForeColor = Color.FromArgb(DataColor)
        Scan.Label13.ForeColor = Color.FromArgb(DataColor)
        Scan.Label58.ForeColor = Color.FromArgb(DataColor)
        Scan.Label36.ForeColor = Color.FromArgb(DataColor)
        Scan.Label42.ForeColor = Color.FromArgb(DataColor)
        Scan.LabelIntensityCorrected.ForeColor = Color.FromArgb(DataColor)
        Scan.Label32.ForeColor = Color.FromArgb(DataColor)
        Scan.Label34.ForeColor = Color.FromArgb(DataColor)
        Scan.LabelSavGol.ForeColor = Color.FromArgb(DataColor)
        Scan.TextBox2.ForeColor = Color.FromArgb(DataColor)
        Scan.Label27.ForeColor = Color.FromArgb(DataColor)
        Scan.Label17.ForeColor = Color.FromArgb(DataColor)
        Scan.Label21.ForeColor = Color.FromArgb(DataColor)
        Scan.Label19.ForeColor = Color.FromArgb(DataColor)
        Scan.Label46.ForeColor = Color.FromArgb(DataColor)
        Scan.Label73.ForeColor = Color.FromArgb(DataColor)
        Scan.Label75.ForeColor = Color.FromArgb(DataColor)
        Scan.TextBox1.ForeColor = Color.FromArgb(DataColor)
        Scan.LabelN.ForeColor = Color.FromArgb(DataColor)
        Scan.LabelN2.ForeColor = Color.FromArgb(DataColor)

        ' LinkColor is the colour of a link that has not been visited. VisitedLinkColor and
        ' ActiveLinkColor are left alone, so a clicked link can show a colour outside the scheme.
        Scan.LinkLabel1.LinkColor = Color.FromArgb(LinkColor)
        Scan.RRUFF1.LinkColor = Color.FromArgb(LinkColor)
        Scan.RRUFF2.LinkColor = Color.FromArgb(LinkColor)
        Scan.RRUFF3.LinkColor = Color.FromArgb(LinkColor)


        ' Unlike the label colours, these two values ignore the parameters and are the same fixed
        ' pair that LightLabelSet assigns. Code that draws FTIR plots reads them later, so they
        ' take effect on the next redraw, not at once.
        FTIRFingerprintColor = Color.Orange
        FTIRAnnotationColor = Color.LightGray


    End Sub
    ''' <summary>
    ''' Fixed scheme: white headers, dark-gray data text and light-blue links. It gives the same
    ''' result as calling ChangeLabelColors with Color.White.ToArgb(), Color.DarkGray.ToArgb() and
    ''' Color.LightBlue.ToArgb().
    ''' </summary>
    Sub LightLabelSet()

        ' White is a named colour and always fully opaque, so these labels show only if the
        ' background behind them contrasts with white.
        Scan.Label14.ForeColor = Color.White
        Scan.Label22.ForeColor = Color.White
        Scan.Label15.ForeColor = Color.White
        Scan.Label16.ForeColor = Color.White
        Scan.Label18.ForeColor = Color.White
        Scan.Label72.ForeColor = Color.White
        Scan.Label20.ForeColor = Color.White
        Scan.Label8.ForeColor = Color.White
        Scan.Label74.ForeColor = Color.White
        Scan.Label24.ForeColor = Color.White
        Scan.Label26.ForeColor = Color.White
        Scan.Label6.ForeColor = Color.White
        Scan.Label40.ForeColor = Color.White
        Scan.Label38.ForeColor = Color.White
        Scan.Label30.ForeColor = Color.White
        Scan.Label60.ForeColor = Color.White
        Scan.Label37.ForeColor = Color.White
        Scan.Label31.ForeColor = Color.White
        Scan.Label65.ForeColor = Color.White
        Scan.Label33.ForeColor = Color.White
        Scan.Label35.ForeColor = Color.White
        Scan.Label71.ForeColor = Color.White
        Scan.Label28.ForeColor = Color.White


        ' Data controls are set to the same shade as one another, which keeps them visually apart
        ' from the white headers above.
        Scan.Label39.ForeColor = Color.DarkGray
        Scan.Label41.ForeColor = Color.DarkGray
        Scan.Label23.ForeColor = Color.DarkGray
        Scan.Label13.ForeColor = Color.DarkGray
        Scan.Label58.ForeColor = Color.DarkGray
        Scan.Label36.ForeColor = Color.DarkGray
        Scan.Label42.ForeColor = Color.DarkGray
        Scan.LabelIntensityCorrected.ForeColor = Color.DarkGray
        Scan.Label32.ForeColor = Color.DarkGray
        Scan.Label34.ForeColor = Color.DarkGray
        Scan.LabelSavGol.ForeColor = Color.DarkGray
        Scan.TextBox2.ForeColor = Color.DarkGray
        Scan.Label27.ForeColor = Color.DarkGray
        Scan.Label17.ForeColor = Color.DarkGray
        Scan.Label21.ForeColor = Color.DarkGray
        Scan.Label19.ForeColor = Color.DarkGray
        Scan.Label46.ForeColor = Color.DarkGray
        Scan.Label73.ForeColor = Color.DarkGray
        Scan.Label75.ForeColor = Color.DarkGray
        Scan.TextBox1.ForeColor = Color.DarkGray
        Scan.LabelN.ForeColor = Color.DarkGray
        Scan.LabelN2.ForeColor = Color.DarkGray

        ' Only the four link labels get this colour. Plain labels never take LinkColor.
        Scan.LinkLabel1.LinkColor = Color.LightBlue
        Scan.RRUFF1.LinkColor = Color.LightBlue
        Scan.RRUFF2.LinkColor = Color.LightBlue
        Scan.RRUFF3.LinkColor = Color.LightBlue


        ' Same FTIR pair as in ChangeLabelColors, so FTIR plots look the same after either
        ' routine.
        FTIRFingerprintColor = Color.Orange
        FTIRAnnotationColor = Color.LightGray

    End Sub
    ''' <summary>
    ''' Black headers, dim-gray data and blue links. This is one of two schemes that also changes
    ''' the FTIR fingerprint colour, here to blue.
    ''' </summary>
    Sub DarkLabelSet()
        ' Header labels share their colour with VeryDarkLabelSet. The two schemes differ only in
        ' the data, link and FTIR colours.
        Scan.Label14.ForeColor = Color.Black
        Scan.Label22.ForeColor = Color.Black
        Scan.Label15.ForeColor = Color.Black
        Scan.Label16.ForeColor = Color.Black
        Scan.Label18.ForeColor = Color.Black
        Scan.Label72.ForeColor = Color.Black
        Scan.Label20.ForeColor = Color.Black
        Scan.Label8.ForeColor = Color.Black
        Scan.Label74.ForeColor = Color.Black
        Scan.Label24.ForeColor = Color.Black
        Scan.Label26.ForeColor = Color.Black
        Scan.Label6.ForeColor = Color.Black
        Scan.Label40.ForeColor = Color.Black
        Scan.Label38.ForeColor = Color.Black
        Scan.Label30.ForeColor = Color.Black
        Scan.Label60.ForeColor = Color.Black
        Scan.Label37.ForeColor = Color.Black
        Scan.Label31.ForeColor = Color.Black
        Scan.Label65.ForeColor = Color.Black
        Scan.Label33.ForeColor = Color.Black
        Scan.Label35.ForeColor = Color.Black
        Scan.Label71.ForeColor = Color.Black
        Scan.Label28.ForeColor = Color.Black


        ' DimGray is darker than the DarkGray used in LightLabelSet, so data text keeps contrast
        ' against black headers.
        Scan.Label39.ForeColor = Color.DimGray
        Scan.Label41.ForeColor = Color.DimGray
        Scan.Label23.ForeColor = Color.DimGray
        Scan.Label13.ForeColor = Color.DimGray
        Scan.Label58.ForeColor = Color.DimGray
        Scan.Label36.ForeColor = Color.DimGray
        Scan.Label42.ForeColor = Color.DimGray
        Scan.LabelIntensityCorrected.ForeColor = Color.DimGray
        Scan.Label32.ForeColor = Color.DimGray
        Scan.Label34.ForeColor = Color.DimGray
        Scan.LabelSavGol.ForeColor = Color.DimGray
        Scan.TextBox2.ForeColor = Color.DimGray
        Scan.Label27.ForeColor = Color.DimGray
        Scan.Label17.ForeColor = Color.DimGray
        Scan.Label21.ForeColor = Color.DimGray
        Scan.Label19.ForeColor = Color.DimGray
        Scan.Label46.ForeColor = Color.DimGray
        Scan.Label73.ForeColor = Color.DimGray
        Scan.Label75.ForeColor = Color.DimGray
        Scan.TextBox1.ForeColor = Color.DimGray
        Scan.LabelN.ForeColor = Color.DimGray
        Scan.LabelN2.ForeColor = Color.DimGray

        ' Links are pure blue here, where LightLabelSet uses LightBlue.
        Scan.LinkLabel1.LinkColor = Color.Blue
        Scan.RRUFF1.LinkColor = Color.Blue
        Scan.RRUFF2.LinkColor = Color.Blue
        Scan.RRUFF3.LinkColor = Color.Blue


        ' The fingerprint colour matches the link colour, and annotations turn black to match the
        ' headers.
        FTIRFingerprintColor = Color.Blue
        FTIRAnnotationColor = Color.Black
    End Sub
    ''' <summary>
    ''' Black headers with every data control, link and the FTIR fingerprint set to one colour,
    ''' DarkSlateBlue. Links therefore stand out from data text only by their link styling, not by
    ''' colour.
    ''' </summary>
    Sub VeryDarkLabelSet()
        ' Same header list and colour as DarkLabelSet. Keep both lists in step when adding labels.
        Scan.Label14.ForeColor = Color.Black
        Scan.Label22.ForeColor = Color.Black
        Scan.Label15.ForeColor = Color.Black
        Scan.Label16.ForeColor = Color.Black
        Scan.Label18.ForeColor = Color.Black
        Scan.Label72.ForeColor = Color.Black
        Scan.Label20.ForeColor = Color.Black
        Scan.Label8.ForeColor = Color.Black
        Scan.Label74.ForeColor = Color.Black
        Scan.Label24.ForeColor = Color.Black
        Scan.Label26.ForeColor = Color.Black
        Scan.Label6.ForeColor = Color.Black
        Scan.Label40.ForeColor = Color.Black
        Scan.Label38.ForeColor = Color.Black
        Scan.Label30.ForeColor = Color.Black
        Scan.Label60.ForeColor = Color.Black
        Scan.Label37.ForeColor = Color.Black
        Scan.Label31.ForeColor = Color.Black
        Scan.Label65.ForeColor = Color.Black
        Scan.Label33.ForeColor = Color.Black
        Scan.Label35.ForeColor = Color.Black
        Scan.Label71.ForeColor = Color.Black
        Scan.Label28.ForeColor = Color.Black

        ' LabelN and LabelN2 are not in this block. They are set after the FTIR fingerprint
        ' assignment further down, but they end up the same colour as the rest of the data group.
        Scan.Label39.ForeColor = Color.DarkSlateBlue
        Scan.Label41.ForeColor = Color.DarkSlateBlue
        Scan.Label23.ForeColor = Color.DarkSlateBlue
        Scan.Label13.ForeColor = Color.DarkSlateBlue
        Scan.Label58.ForeColor = Color.DarkSlateBlue
        Scan.Label36.ForeColor = Color.DarkSlateBlue
        Scan.Label42.ForeColor = Color.DarkSlateBlue
        Scan.LabelIntensityCorrected.ForeColor = Color.DarkSlateBlue
        Scan.Label32.ForeColor = Color.DarkSlateBlue
        Scan.Label34.ForeColor = Color.DarkSlateBlue
        Scan.LabelSavGol.ForeColor = Color.DarkSlateBlue
        Scan.TextBox2.ForeColor = Color.DarkSlateBlue
        Scan.Label27.ForeColor = Color.DarkSlateBlue
        Scan.Label17.ForeColor = Color.DarkSlateBlue
        Scan.Label21.ForeColor = Color.DarkSlateBlue
        Scan.Label19.ForeColor = Color.DarkSlateBlue
        Scan.Label46.ForeColor = Color.DarkSlateBlue
        Scan.Label73.ForeColor = Color.DarkSlateBlue
        Scan.Label75.ForeColor = Color.DarkSlateBlue
        Scan.TextBox1.ForeColor = Color.DarkSlateBlue
        ' LinkColor is assigned in the same block as the data ForeColor values, with the same
        ' colour, so data and links cannot be told apart by colour in this scheme.
        Scan.LinkLabel1.LinkColor = Color.DarkSlateBlue
        Scan.RRUFF1.LinkColor = Color.DarkSlateBlue
        Scan.RRUFF2.LinkColor = Color.DarkSlateBlue
        Scan.RRUFF3.LinkColor = Color.DarkSlateBlue


        ' Statement order in this group makes no difference, since each line writes a different
        ' target and none reads another.
        FTIRFingerprintColor = Color.DarkSlateBlue
        ' These two data labels still get the data colour even though they sit after the FTIR
        ' line, so the data group is complete once the routine returns.
        Scan.LabelN.ForeColor = Color.DarkSlateBlue
        Scan.LabelN2.ForeColor = Color.DarkSlateBlue
        FTIRAnnotationColor = Color.Black
    End Sub



End Module
