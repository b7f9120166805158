' Stand-in for Microsoft Visual Basic Power Packs (not to be had): its form printing, written from its callers.
Namespace Microsoft.VisualBasic.PowerPacks.Printing

    ''' <summary>
    ''' Prints a picture of a form's client area on one page through System.Drawing.Printing.
    ''' </summary>
    Public Class PrintForm
        Inherits System.ComponentModel.Component
        ' The picture is placed at the top left of the page margins, shrunk to fit them when it is larger; PrintToFile prints into PrintFileName, any other PrintAction to the printer.

        Public Enum PrintOption
            ''' <summary>The inside of the window, without its frame and title bar.</summary>
            ClientAreaOnly = 0
        End Enum

#Region "Fields"
        Private m_sDocumentName As String = "document"
        Private m_oForm As Form
        Private m_ePrintAction As System.Drawing.Printing.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Private m_oPrinterSettings As New System.Drawing.Printing.PrinterSettings
        Private m_sPrintFileName As String
        ''' <summary>
        ''' The picture of the form while it is being printed.
        ''' </summary>
        Private m_oPicture As Bitmap
#End Region

#Region "Constructor"
        Public Sub New(ByVal Container As System.ComponentModel.IContainer)
            MyBase.New()
            Container.Add(Me)
        End Sub
#End Region

#Region "Properties"
        Public Property DocumentName() As String
            Get
                Return m_sDocumentName
            End Get
            Set(ByVal value As String)
                m_sDocumentName = value
            End Set
        End Property

        Public Property Form() As Form
            Get
                Return m_oForm
            End Get
            Set(ByVal value As Form)
                m_oForm = value
            End Set
        End Property

        Public Property PrintAction() As System.Drawing.Printing.PrintAction
            Get
                Return m_ePrintAction
            End Get
            Set(ByVal value As System.Drawing.Printing.PrintAction)
                m_ePrintAction = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing (a designer resource that is absent) leaves the printer's own settings in use.
        ''' </summary>
        Public Property PrinterSettings() As System.Drawing.Printing.PrinterSettings
            Get
                Return m_oPrinterSettings
            End Get
            Set(ByVal value As System.Drawing.Printing.PrinterSettings)
                m_oPrinterSettings = value
            End Set
        End Property

        Public Property PrintFileName() As String
            Get
                Return m_sPrintFileName
            End Get
            Set(ByVal value As String)
                m_sPrintFileName = value
            End Set
        End Property
#End Region

#Region "Printing"
        ''' <summary>
        ''' Draws the client area of FormToPrint as it looks now and prints it.
        ''' </summary>
        Public Sub Print(ByVal FormToPrint As Form, ByVal PrintFormOption As PrintOption)
            m_oPicture = ClientAreaPicture(FormToPrint)
            Using oDocument As New System.Drawing.Printing.PrintDocument
                oDocument.DocumentName = m_sDocumentName
                If m_oPrinterSettings IsNot Nothing Then
                    oDocument.PrinterSettings = m_oPrinterSettings
                    oDocument.DefaultPageSettings = m_oPrinterSettings.DefaultPageSettings
                End If
                If m_ePrintAction = System.Drawing.Printing.PrintAction.PrintToFile Then
                    oDocument.PrinterSettings.PrintToFile = True
                    oDocument.PrinterSettings.PrintFileName = m_sPrintFileName
                End If
                AddHandler oDocument.PrintPage, AddressOf Document_PrintPage
                oDocument.Print()
            End Using
            m_oPicture.Dispose()
            m_oPicture = Nothing
        End Sub

        Private Sub Document_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
            Dim oArea As Rectangle = e.MarginBounds
            Dim dScale As Double = Math.Min(1, Math.Min(oArea.Width / m_oPicture.Width, oArea.Height / m_oPicture.Height))
            e.Graphics.DrawImage(m_oPicture, oArea.X, oArea.Y, CSng(m_oPicture.Width * dScale), CSng(m_oPicture.Height * dScale))
            e.HasMorePages = False
        End Sub

        ''' <summary>
        ''' Copied from the screen: Control.DrawToBitmap under Mono draws only a form's own background,
        ''' none of its controls. The form is repainted, and the paint let through to the screen, first,
        ''' so nothing of the dialog just closed over it is left in the picture.
        ''' </summary>
        Private Shared Function ClientAreaPicture(ByVal FormToPrint As Form) As Bitmap
            FormToPrint.Refresh()
            Application.DoEvents()
            Dim oPicture As New Bitmap(FormToPrint.ClientSize.Width, FormToPrint.ClientSize.Height)
            Using g As Graphics = Graphics.FromImage(oPicture)
                ' Only the part on the screen can be copied (X refuses a region past its edge); the rest stays blank.
                Dim oArea As New Rectangle(FormToPrint.PointToScreen(Point.Empty), FormToPrint.ClientSize)
                Dim oShown As Rectangle = Rectangle.Intersect(oArea, SystemInformation.VirtualScreen)
                g.CopyFromScreen(oShown.Location, New Point(oShown.X - oArea.X, oShown.Y - oArea.Y), oShown.Size)
            End Using
            Return oPicture
        End Function
#End Region

    End Class

End Namespace
