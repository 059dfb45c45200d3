#Region "Imports"
Imports System.Windows.Forms
Imports System.Runtime.InteropServices

#End Region 'Imports

Namespace VALBEVEXUserControl
''' <summary>
''' A small listview boost
''' </summary>
Public Class ucListView

    ''' <summary>
    ''' Kann sortiert werden. Wir brauchen eine Referenz, um heraus zu finden,
    ''' welche Spalte zuletzt Sortiert wurde.
    ''' </summary>
    ''' <remarks></remarks>
    Private m_SortingColumn As ColumnHeader

    ''' <summary>
    ''' Brauchen wir, um rauszufinden, wie der Anwender sortiert hat
    ''' </summary>
    ''' <remarks></remarks>
    Private m_SortOrder As System.Windows.Forms.SortOrder = SortOrder.Ascending

    ''' <summary>
    ''' Anzuzeigendes Tooltip bei langen Objekten aktivieren?
    ''' </summary>
    ''' <remarks></remarks>
    Private m_ToolTipOnLongItems As Boolean = True

    ''' <summary>
    ''' Last cell for which a tooltip was considered; a new tooltip is only created when the pointer
    ''' reaches a different item or column.
    ''' </summary>
    Private m_lastItem As Int32 = 0
    Private m_lastSubItem As Int32 = 0

    'Uns interessiert, wenn der Anwender auf eine bestimmte Zeile innerhalb der ListView
    'klickt.
    Public Event ClickOnItem(ByVal lvwItem As ListViewItem, ByVal Column As Integer, ByVal Rect As Rectangle, ByVal e As MouseEventArgs)

    ''' <summary>
    ''' Arrow images for the column header: index 0 is shown for ascending order, index 1 for
    ''' descending. SortColumn relies on this order.
    ''' </summary>
    Friend WithEvents images As ImageList

    Private _FocusedItem As ListViewItem

    Private Const WM_HSCROLL As Integer = &H114       ' 276
    Private Const WM_VSCROLL As Integer = &H115       ' 277
    Private Const WM_PAINT As Integer = &HF           ' 15
    Private Const WM_ERASEBKGND As Integer = &H14     ' 20
    'HeaderWidth ändern
    Private Const WM_NOTIFY As Integer = &H4E         ' 78
    Private Const HDN_FIRST As Integer = -300         ' &HFFFFFED4
    ''' <summary>
    ''' Both the ANSI and the Unicode form of each header notification are listed because the header
    ''' sends the form that matches its character set; WndProc checks all four.
    ''' </summary>
    Private Const HDN_BEGINTRACKA As Integer = -306   ' &HFFFFFED6
    Private Const HDN_BEGINTRACKW As Integer = -326   ' &HFFFFFEBA
    Private Const HDN_DIVIDERDBLCLICKA As Integer = -305 'ansi   ' &HFFFFFED7
    Private Const HDN_DIVIDERDBLCLICKW As Integer = -325 'unicode    ' &HFFFFFEBB
    'Tooltip
    Private Const TTN_FIRST As Integer = -520          ' &HFFFFFDF8
    Private Const TTN_NEEDTEXT As Integer = TTN_FIRST - 10 ' &HFFFFFDEE
    'HitTestforSubItem
    Private Const LVM_SUBITEMHITTEST As Integer = &H1039 ' 4153
    Private Const LVM_GETSTRINGWIDTHW As Integer = &H1057 ' 4183
    Private Const LVM_GETITEMRECT As Integer = &H100E ' 4110 
    Private Const LVM_GETCOLUMNWIDTH As Integer = &H101D ' 4125
    Private Const LVM_GETHEADER As Int32 = 4127 '&H101F 
    Private Const HDM_SETIMAGELIST As Int32 = 4616 '&H1208
    Private Const LVM_SETCOLUMN As Int32 = 4122
    Private Const LVCF_FMT As Int32 = &H1
    Private Const LVCF_IMAGE As Int32 = &H10
    Private Const LVCFMT_IMAGE As Int32 = &H800
    Private Const LVCF_BITMAP_ON_RIGHT As Int32 = &H1000
    Private Const LVCF_STRING As Int32 = &H4000

    ''' <summary>
    ''' Double buffering and ResizeRedraw make the whole control repaint on resize, so the centred
    ''' empty-list message is drawn again in full.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
        Me.UpdateStyles()
        ' Must come after InitializeComponent, because the image list is created in the components
        ' container that InitializeComponent sets up.
        SetupImageList()
    End Sub

    ''' <summary>
    ''' Gibt das selektierte Listitem zurück. Im Multiselect-Modus wird das ListItem
    ''' Objekt mit dem Fokus zurückgegeben.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    Public Shadows Property FocusedItem() As ListViewItem
        Get
            ' With MultiSelect the base focused item is returned; otherwise the first selected
            ' item wins, and the focused item is only the fallback when nothing is selected.
            If MultiSelect = True Then
                Return MyBase.FocusedItem
            End If
            If SelectedItems.Count > 0 Then Return SelectedItems(0)
            Return MyBase.FocusedItem
        End Get
        Set(ByVal Value As ListViewItem)
            ' Setting only selects the item in single-select mode, where the control drops the
            ' previous selection; with MultiSelect the setter does nothing. In single-select mode
            ' Value must not be Nothing, because its Index is read.
            If Me.MultiSelect = False Then
                Items(Value.Index).Selected = True
            End If
        End Set
    End Property

    'ListView Messages
    <DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Private Shared Function SendMessage(ByVal inWindow As IntPtr, ByVal inMsg As UInt32, ByVal wParam As Int32, ByRef lParam As LVFINDINFO) As Int32
    End Function
    Private Const LVM_FIRST As Int32 = 4096
    ''' <summary>
    ''' 4096 + 56 = 4152; see GetSubItemRect for how the rectangle is passed in both directions.
    ''' </summary>
    Private Const LVM_GETSUBITEMRECT = LVM_FIRST + 56
    <DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Private Shared Function SendMessage(ByVal inWindow As IntPtr, ByVal inMsg As UInt32, ByVal wParam As Int32, ByRef lParam As iRECT) As Int32
    End Function

    ''' <summary>
    ''' 4096 + 83 = 4179, the wide-character find message, which is why LVFINDINFO marshals its
    ''' search text with CharSet.Auto.
    ''' </summary>
    Private Const LVM_FINDITEM = LVM_FIRST + 83

    'Überschriftzeile kann kein Bitmap anzeigen:
    Private Const LVM_GETEXTENDEDLISTVIEWSTYLE = LVM_FIRST + 55
    ''' <summary>
    ''' 4096 + 55 = 4151 and 4096 + 54 = 4150; both act on the extended style bits of the whole
    ''' list, not on one item.
    ''' </summary>
    Private Const LVM_SETEXTENDEDLISTVIEWSTYLE = LVM_FIRST + 54
    Private Const LVS_EX_SUBITEMIMAGES = &H2

    'Setzt die Bild-Nummer für die Bildanzeige in der Spaltenanzeige
    Private Const LVIF_IMAGE = &H2
    ''' <summary>
    ''' 4096 + 6 = 4102, the ANSI set-item message, matching the SendMessageA declaration that takes
    ''' LVITEM.
    ''' </summary>
    Private Const LVM_SETITEM = LVM_FIRST + 6

    <DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Private Shared Function SendMessage(ByVal inWindow As IntPtr, ByVal inMsg As UInt32, ByVal wParam As IntPtr, ByRef lParam As IntPtr) As Int32
    End Function

    ''' <summary>
    ''' Every header click sorts; SortColumn decides between flipping the order and starting
    ''' ascending.
    ''' </summary>
    Private Sub _ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles Me.ColumnClick
        SortColumn(e.Column)
    End Sub

    ''' <summary>
    ''' Holds the requested grid-line setting apart from the base property, which WndProc switches
    ''' off while painting the empty list.
    ''' </summary>
    Private _gridLines As Boolean = False
    ''' <summary>
    ''' Must stay equal to the DefaultValueAttribute on NoItemsMessage, otherwise the designer
    ''' treats the initial text as changed and serializes it.
    ''' </summary>
    Private _noItemsMessage As String = "Es sind keine Einträge in der Liste."

    'Wir stellen eine ähnlich Funktion wie beim Datagrid in VB.Net zur Auswahl
    'aller ListViewItems (Gehört ja irgendwie zusammen)
    Public Sub DeselectAll()
        ' Counterpart to the Ctrl+A selection in OnKeyUp; focus and item order are left as they
        ' are.
        Dim elem As ListViewItem
        For Each elem In SelectedItems
            elem.Selected = False
        Next
    End Sub

#Region "Dimensions"


    ''' <summary>
    ''' colIndex must be a valid column index. Clicking the same column again flips the order; any
    ''' other column starts ascending.
    ''' </summary>
    Public Sub SortColumn(ByVal colIndex As Integer)
        Dim collumn As ColumnHeader = Columns.Item(colIndex)
        ' On the first call a fresh placeholder header is stored; it never equals a real column,
        ' so the first sort always starts ascending.
        If m_SortingColumn Is Nothing Then m_SortingColumn = New ColumnHeader()

        'Referenz korrekt?
        If m_SortingColumn Is Nothing Then
            'Nein? Wir setzen noch die Reihenfolge.
            m_SortOrder = SortOrder.Ascending
        ElseIf collumn.Equals(m_SortingColumn) Then
            'Ja und der Anwender klickte auf die gleiche Spalte die schon einmal sortiert wurde?
            'Wir setzen die entgegengesetzte Reihenfolge.
            Select Case m_SortOrder
                Case SortOrder.Ascending : m_SortOrder = SortOrder.Descending
                Case SortOrder.Descending : m_SortOrder = SortOrder.Ascending
            End Select
        Else
            'Wir sortieren nach einer anderen Spalte, wir setzen die Reihenfolge
            'auf aufsteigend.
            m_SortOrder = SortOrder.Ascending
        End If

        'Setzen der neuen Sortierreihenfolge
        m_SortingColumn = collumn

        'Die eigene ListViewComparer-Klasse nutzen
        Me.ListViewItemSorter = New ListViewComparer(colIndex, m_SortOrder)

        'Sortieren
        Me.Sort()

        'Neuzuweisung, um sicherzustellen das die neue Sortierreihenfolge angezeigt wird.
        Me.Refresh()


        'Sortierspalte anzeigen, möglich sind 0 oder 1 (Pfeil AB oder Pfeil AUF)
        Dim colimageIndex As Integer

        ' Only Ascending and Descending are ever assigned above, so colimageIndex is always 0 or
        ' 1.
        Select Case m_SortOrder
            Case SortOrder.Ascending ' Aufsteigend
                colimageIndex = 0
            Case SortOrder.Descending ' Absteigend
                colimageIndex = 1
        End Select
        Dim lngHeader As IntPtr
        Dim lngOldImageIdx As IntPtr
        ' The header is a separate child window; its handle is needed to attach the arrow image
        ' list.
        lngHeader = SendMessage(Me.Handle, LVM_GETHEADER, 0, 0)
        ' The image list must be attached to the header before any column format refers to image 0
        ' or 1.
        lngOldImageIdx = SendMessage(lngHeader, HDM_SETIMAGELIST, 0, Me.images.Handle.ToInt32)
        Dim col As Int32
        Dim lvc As LVCOLUMN
        For col = 0 To Me.Columns.Count - 1
            ' With only the format and image bits in the mask, the zeroed width, order and text
            ' fields below are ignored, so column width and caption stay unchanged.
            lvc.mask = LVCF_FMT Or LVCF_IMAGE
            ' The alignment is carried over: HorizontalAlignment Left 0, Right 1 and Center 2 are the
            ' values of LVCFMT_LEFT, LVCFMT_RIGHT and LVCFMT_CENTER.
            lvc.fmt = LVCF_STRING Or Me.Columns(col).TextAlign
            lvc.iImage = colimageIndex
            lvc.cchTextMax = 0
            lvc.cx = 0
            lvc.iOrder = 0
            lvc.iSubItem = 0
            lvc.pszText = 0
            ' Every column is rewritten, so the arrow appears only on the sorted column and
            ' vanishes from the previously sorted one.
            If col = colIndex Then lvc.fmt = lvc.fmt Or LVCFMT_IMAGE Or LVCF_BITMAP_ON_RIGHT
            lngOldImageIdx = SendMessage(Me.Handle, LVM_SETCOLUMN, col, lvc)
        Next
        ' Sorting reorders the rows; this keeps the focused row in view.
        If Not Me.FocusedItem Is Nothing Then
            Me.EnsureVisible(Me.FocusedItem.Index)
        End If

    End Sub

#End Region 'Dimensions

    Private Sub SetupImageList()
        'Unter Windows XP ist die Überschriftzeile ein eigenes HeaderControl,
        'auf welchem sich auch ein ImageList befinden kann.
        'Mit API-Calls, versuchen wir das Image auf dem die Spaltenanzeige sich befindet, zu laden
        images = New ImageList(components)
        ' ImageList scales every added image to this size, so the arrow bitmaps are shown at 9 by
        ' 5 pixels.
        Me.images.ImageSize = New System.Drawing.Size(9, 5)
        ' Order matters: arrowdown.png becomes index 0 (ascending), arrowup.png index 1
        ' (descending).
        Me.images.Images.Add(clsRes.GetDLLEmbeddedBitmap("arrowdown.png"))
        Me.images.Images.Add(clsRes.GetDLLEmbeddedBitmap("arrowup.png"))
        Me.images.TransparentColor = System.Drawing.Color.Transparent
    End Sub


#Region "Neu"

    ''' <summary>
    ''' Sub-item images are a style of the whole list, so SubImagesOn = False hides them on every
    ''' row and sets no image. oIndex is converted to an Integer item index; Column is the sub-item
    ''' index.
    ''' </summary>
    Public Sub SetImagesOnItem(ByVal oIndex As Object, ByVal Column As Integer, ByVal Image As Integer, ByVal SubImagesOn As Boolean)


        Dim tmpItem As New LVITEM
        Dim tmpState As Integer

        ' The current style is read first so only the sub-item image bit changes and all other
        ' extended styles stay as they are.
        tmpState = SendMessageLong(Me.Handle.ToInt32, LVM_GETEXTENDEDLISTVIEWSTYLE, 0, 0)

        If SubImagesOn = True Then
            'turn on subimages
            tmpState = tmpState Or LVS_EX_SUBITEMIMAGES
        Else
            'turn off subimages
            tmpState = tmpState And Not (LVS_EX_SUBITEMIMAGES)
        End If

        'update the listview
        SendMessageLong(Me.Handle.ToInt32, LVM_SETEXTENDEDLISTVIEWSTYLE, 0, tmpState)

        'if you want to turn on the subitem image...
        If SubImagesOn = True Then
            'set the item
            tmpItem.mask = LVIF_IMAGE           'set the image
            tmpItem.iSubItem = Column           'which subitem
            tmpItem.iItem = oIndex              'to which Item
            tmpItem.iImage = Image              'which image
            ' Only the image field is in the mask, so the item's text and state are left alone.
            SendMessage(Me.Handle.ToInt32, LVM_SETITEM, oIndex, tmpItem)
        End If

        Me.Refresh()

    End Sub

#End Region 'neu


    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        Dim Spalte As Int32
        MyBase.OnMouseUp(e)

        ' Column detection relies on column widths, which only apply to the Details view.
        If Me.View <> System.Windows.Forms.View.Details Then Exit Sub

        Dim lvwItem As ListViewItem = Me.GetItemAt(e.X, e.Y)
        If Not lvwItem Is Nothing Then
            Dim rectImg As Rectangle
            Dim p As Point

            'Selektiertes Item
            p = New Point(e.X, e.Y)

            Dim Köperteil As Int32

            'Wir müssen erst noch herausfinden, auf welche Spalte der Anwender geklickt hat
            'um die Bounding-Rechteck dieser Spalte zu ermitteln.
            ' The row's left edge moves with the horizontal scrolling.
            Spalte = lvwItem.Bounds.Left
            ' Widths are summed from the left in display order. Example: widths 100 and 80, X =
            ' 150 lies between 100 and 180, so the second column shown. A point exactly on a
            ' boundary or past the last column matches none, and the index stays 0.
            Dim Reihenfolge(Me.Columns.Count - 1) As ColumnHeader
            For Each LeSpalte As ColumnHeader In Me.Columns
                Reihenfolge(LeSpalte.DisplayIndex) = LeSpalte
            Next
            For Each LeSpalte As ColumnHeader In Reihenfolge
                If p.X > Spalte And p.X < Spalte + LeSpalte.Width Then
                    Köperteil = LeSpalte.Index
                    Exit For
                End If
                Spalte += LeSpalte.Width
            Next

            'Sobald das Bounding-Rechteck-Wert ist, informieren wir den auslöser.
            rectImg = GetSubItemRect(lvwItem.Index, Köperteil, LVIR.LVIR_LABEL)

            'Das Event schickt natürlich die Spalte, Rectangle etc. mit.
            RaiseEvent ClickOnItem(lvwItem, Köperteil, rectImg, e)
        End If
    End Sub

    Protected Overrides Sub OnKeyUp(ByVal e As System.Windows.Forms.KeyEventArgs)
        MyBase.OnKeyUp(e)
        'Wir prüfen, ob es sich um ein Strg+A + Multiselect handelt.
        If e.KeyCode = Keys.A And e.Control And Me.MultiSelect Then
            Dim lvw As ListViewItem
            For Each lvw In Me.Items
                lvw.Selected = True
            Next
        End If
    End Sub

    Protected Overrides Sub OnAfterLabelEdit(ByVal e As System.Windows.Forms.LabelEditEventArgs)
        ' LVFI_STRING asks for an exact but case-insensitive match against all items. A match also
        ' selects and focuses that item, and a rejected rename never reaches AfterLabelEdit
        ' handlers. A rename that changes only the case would find the item itself.
        If String.Compare(e.Label, Me.Items(e.Item).Text, True) <> 0 AndAlso LVFnd(e.Label, LVFI.LVFI_STRING) Then
            MsgBox("Ein Eintrag mit dem von Ihnen geänderten Text ist bereits in der Liste enthalten.", MsgBoxStyle.Information)
            e.CancelEdit = True
        Else
            MyBase.OnAfterLabelEdit(e)
        End If
    End Sub

    'Mitteilung wichtig wenn keine Elemente angezeigt werden können
    'Gridlines im Leermodus anzeigen
    ''' <summary>
    ''' Zeigt an ob die GridLines angezeigt werden sollen oder nicht
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property GridLines() As Boolean
        Get
            Return _gridLines
        End Get
        Set(ByVal Value As Boolean)
            _gridLines = Value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Zeigt die Meldung an, falls keine Einträge in der Liste sind.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Was immer man braucht?</remarks>
    <Global.System.ComponentModel.DescriptionAttribute("Meldung wenn keine ListViewItems in der Liste sind."), _
        Global.System.ComponentModel.CategoryAttribute("Caption"), _
        Global.System.ComponentModel.DefaultValueAttribute("Es sind keine Einträge in der Liste.")> _
    Public Property NoItemsMessage() As String
        Get
            Return _noItemsMessage
        End Get
        Set(ByVal value As String)
            _noItemsMessage = value
            ' Repaint so an empty list shows the new text at once.
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Anzuzeigendes Tooltip bei langen Objekten aktivieren? PropertyTools
    ''' </summary>
    ''' <value>True/False</value>
    ''' <returns>True</returns>
    ''' <remarks></remarks>
    Public Property ToolTipOnLongItems() As Boolean
        Get
            Return Me.m_ToolTipOnLongItems
        End Get
        Set(ByVal value As Boolean)
            Me.m_ToolTipOnLongItems = value
        End Set
    End Property

    Protected Overloads Overrides Sub WndProc(ByRef msg As System.Windows.Forms.Message)

        If msg.Msg = WM_VSCROLL Or msg.Msg = WM_HSCROLL Then
            ' Focus on scroll so that following wheel and key input go to this list.
            Me.Focus()  'Sobald der Anwender in die Liste scrollt, markieren wir sie als selektiert
        End If

        'Gridlines im Leermodus anzeigen
        If msg.Msg = WM_ERASEBKGND And Me.Items.Count = 0 And Me.Columns.Count > 0 Then
            'Ohne EBG wird der erzeugte Hintergrund nicht ausgemalt
            Exit Sub
        End If

        If msg.Msg = WM_PAINT Then
            ' The empty-list view needs at least one column. Its gradient, logo and message are
            ' drawn only when GridLines is True; otherwise the base grid lines follow the property.
            If Me.Items.Count = 0 And Me.Columns.Count > 0 Then
                If GridLines Then
                    MyBase.GridLines = False
                    Dim iWidth As Int32 = 0
                    Dim col As ColumnHeader
                    For Each col In Me.Columns
                        iWidth += col.Width
                    Next
                    ' The text area is clamped to the control. Example: columns of 300 and 400
                    ' pixels in a 500-pixel control give a width of 500.
                    If iWidth > Me.Width Then
                        iWidth = Me.Width
                    End If
                    Dim f As New Font(Me.Font.FontFamily, 12, FontStyle.Bold)
                    ' Text starts 1.5 font heights down, below the header row; a Font.Height of 16
                    ' gives 24.
                    Dim myRec As New RectangleF(0, CInt(Me.Font.Height * 1.5), iWidth, Me.Height)
                    Dim g As Graphics = MyBase.CreateGraphics
                    g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

                    DrawingHelper.PaintGradientRectangle(g, 0, 0, Me.Width, Me.Height, Color.WhiteSmoke, Color.FromArgb(129, 169, 226), Drawing2D.LinearGradientMode.ForwardDiagonal)

                    Dim bm As Image = clsRes.GetDLLEmbeddedBitmap("valbevex.png")
                    ' The logo area is inset 5 pixels from the right and 20 from the bottom, and
                    ' the size passed is twice the bitmap's, e.g. 32 by 32 becomes 64 by 64.
                    DrawingHelper.PaintWatermark(g, bm, New Rectangle(0, 0, Me.Width - 5, Me.Height - 20), New Size(bm.Width * 2, bm.Height * 2), ContentAlignment.BottomRight)

                    DrawingHelper.WriteText(g, Me.NoItemsMessage, f, ContentAlignment.MiddleCenter, VALBEVEXEnums.TextRendering.ClearType, System.Drawing.SystemColors.ControlText, myRec)
                    bm.Dispose()
                    g.Dispose()
                    f.Dispose()
                Else
                    MyBase.GridLines = Me.GridLines
                End If
            Else
                MyBase.GridLines = Me.GridLines
            End If
        End If

        'Die Änderung der Spaltenbreite verhindern wir, falls der Spaltentext mit einem Leerzeichen beginnt...
        If msg.Msg = WM_NOTIFY Then
            ' Only the code field is meaningful for every notification; iItem is read only after
            ' the code is known to be a header track or divider double-click, where it is the
            ' column index.
            Dim info As NMHDR = CType(msg.GetLParam(GetType(NMHDR)), NMHDR)
            If info.code = HDN_BEGINTRACKA OrElse info.code = HDN_BEGINTRACKW _
            OrElse info.code = HDN_DIVIDERDBLCLICKA OrElse _
            info.code = HDN_DIVIDERDBLCLICKW Then
                ' A column whose caption starts with a space cannot be resized by dragging or by
                ' double-clicking its divider; a result of 1 cancels the action, and the base
                ' handler is skipped.
                If Me.Columns(info.iItem).Text.StartsWith(" ") Then
                    msg.Result = New IntPtr(1)
                    Exit Sub
                End If
            End If
        End If

        MyBase.WndProc(msg)
    End Sub

    ''' <summary>
    ''' To find a ListViewItem
    ''' </summary>
    ''' <param name="ss">Text the searched Item"</param>
    ''' <param name="flag">Specifies flags that indicates how the search is performed.</param>
    ''' <returns></returns>
    ''' <remarks> This method will raise SelectionChanged event</remarks>

    Public Function LVFnd(ByVal ss As String, Optional ByVal flag As LVFI = LVFI.LVFI_PARTIAL) As Boolean
        ' The default LVFI_PARTIAL matches items whose text begins with ss. Starting at -1
        ' searches from the first item, and the control returns the found index or -1.
        Dim lngItem As Integer
        Dim lviFind As LVFINDINFO
        With lviFind
            .flags = flag
            .psz = ss
        End With
        lngItem = SendMessage(Handle, LVM_FINDITEM, -1, lviFind)
        If lngItem > -1 Then
            ' Perform focus and selection managment
            Dim lvwItem As ListViewItem
            ' On a hit the previous selection is cleared, so only the found item is selected,
            ' focused and scrolled into view.
            For Each lvwItem In SelectedItems
                lvwItem.Selected = False
            Next
            Items(lngItem).Selected = True
            Items(lngItem).Focused = True
            Items(lngItem).EnsureVisible()
            Return True
        End If
        Return False
    End Function


    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Private Structure iPOINT
        Public x As Int32
        Public y As Int32
    End Structure

    ''' <summary>
    ''' Besides the common header fields this holds the item and button fields of header-control
    ''' notifications.
    ''' </summary>
    Public Structure NMHDR
        Public hwndFrom As IntPtr
        Public idFrom As Int32
        Public code As Int32
        Public iItem As Int32
        Public iButton As Int32
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Private Structure iRECT
        Public left As Int32
        Public top As Int32
        Public right As Int32
        Public bottom As Int32
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Private Structure LVFINDINFO
        Public flags As UInt32
        <MarshalAs(UnmanagedType.LPTStr)> _
        Public psz As String
        Public lParam As IntPtr
        Public pt As iPOINT
        Public vkDirection As UInt32
    End Structure

    ''' <summary>
    ''' Without a StructLayout attribute the structure is laid out sequentially and its string is
    ''' marshalled as ANSI, which fits the SendMessageA declaration it is passed to.
    ''' </summary>
    Private Structure LVITEM
        Public mask As Int32
        Public iItem As Int32
        Public iSubItem As Int32
        Public state As Int32
        Public stateMask As Int32
        Public pszText As String
        Public cchTextMax As Int32
        Public iImage As Int32
        Public lParam As Int32
        Public iIndent As Int32
    End Structure

    Private Declare Function SendMessageLong Lib "user32" Alias "SendMessageA" (ByVal hwnd As Int32, ByVal wMsg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Int32, ByVal wMsg As Int32, ByVal wParam As Int32, ByRef lParam As LVITEM) As Int32

#Region "GetSubItemRect"

    <StructLayoutAttribute(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
        Private Structure LVHITTESTINFO
        ''' <summary>
        ''' System.Drawing.Point is two 32-bit integers, so it has the same layout as the Win32
        ''' point.
        ''' </summary>
        Public pt As Point
        Public flags As Int32
        Public iItem As Int32
        Public iSubItem As Int32 ' this is was NOT in win95.  valid only for LVM_SUBITEMHITTEST
    End Structure

    <StructLayout(LayoutKind.Sequential, Pack:=8, CharSet:=System.Runtime.InteropServices.CharSet.Auto)> _
        Public Structure LVCOLUMN
        Public mask As Int32
        Public fmt As Int32
        Public cx As Int32
        Public pszText As IntPtr
        Public cchTextMax As Int32
        Public iSubItem As Int32
        Public iImage As Int32
        Public iOrder As Int32
    End Structure


    ''' <summary>
    ''' The overloads are chosen by argument types: a handle with three Int32 values returns the
    ''' header handle, a ByRef LVCOLUMN sets column formats, and an IntPtr last argument passes
    ''' unmanaged buffers.
    ''' </summary>
    Private Declare Auto Function SendMessage Lib "User32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As IntPtr
    <DllImport("user32.dll", EntryPoint:="SendMessage", CharSet:=CharSet.Auto)> _
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal uMsg As Int32, ByVal wParam As Int32, ByVal lParam As IntPtr) As Int32
    End Function
    Private Declare Auto Function SendMessage Lib "User32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByRef lParam As LVCOLUMN) As IntPtr

    <DllImport("user32.dll", EntryPoint:="SendMessage", CharSet:=CharSet.Auto)> _
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal uMsg As Int32, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function

    Public Enum LVIR As Int32
        LVIR_BOUNDS = 0
        LVIR_ICON = 1
        LVIR_LABEL = 2
        LVIR_SELECTBOUNDS = 3
    End Enum

    Public Enum LVFI As Int32
        LVFI_PARAM = &H1
        LVFI_STRING = &H2
        LVFI_PARTIAL = &H8
        LVFI_WRAP = &H20
        LVFI_NEARESTXY = &H40
        SubItems2 = LVFI_STRING
    End Enum

    Public Function GetSubItemRect(ByVal iItem As Int32, ByVal iColumn As Int32, Optional ByVal flag As LVIR = LVIR.LVIR_BOUNDS) As Rectangle
        Dim rect As New iRECT
        With rect
            ' The rectangle works in both directions: on the way in, top carries the column index
            ' and left the LVIR flag; the control then overwrites all four sides with the result.
            ' A zero return gives an empty rectangle. For column 0 with LVIR_BOUNDS the whole row
            ' is returned.
            .top = iColumn
            .left = flag
        End With
        Dim SubRect As Integer = SendMessage(Handle, LVM_GETSUBITEMRECT, iItem, rect)
        If SubRect = 0 Then Return New Rectangle(0, 0, 0, 0)
        Return Rectangle.FromLTRB(rect.left, rect.top, rect.right, rect.bottom)
    End Function
    Private Sub NeedText()
        Dim hi As New ItemHoverEventArgs

        Dim info As New LVHITTESTINFO
        ' The hit test needs client coordinates, so the screen position of the mouse is converted.
        info.pt = Me.PointToClient(Control.MousePosition)
        ListView_SubItemHitTest(info)
        ' A negative index means the pointer is not over any cell, and no tooltip is considered.
        If info.iItem < 0 Or info.iSubItem < 0 Then
            Exit Sub
        End If
        hi.Item = info.iItem
        hi.SubItem = info.iSubItem
        hi.ItemTextInVisible = IsItemTextHidden(info)
        ' prüft, ob wir Tooltips anzeigen sollen. 
        If (ToolTipOnLongItems = True) Then
            m_itemHover(Me, hi)
        End If

    End Sub

    Private Function IsItemTextHidden(ByVal lvhi As LVHITTESTINFO) As Boolean
        Dim iWidth As Int32
        Dim ItemRec As Rectangle = Rectangle.Empty
        Dim iTextWidth As Int32

        ' Example for a sub-item: text 90 pixels wide in a 100-pixel column gives 90 + 12 = 102 >
        ' 100, so it counts as hidden.
        If lvhi.iSubItem > 0 Then   ' SubItem
            iTextWidth = ListView_GetStringWidth(Items(lvhi.iItem).SubItems(lvhi.iSubItem).Text) ' enthält nur den Text
            iWidth = ListView_GetColumnWidth(lvhi.iSubItem)
            Return iTextWidth + 12 > iWidth
        Else                           ' Main Item
            iTextWidth = ListView_GetStringWidth(Items(lvhi.iItem).Text) ' enthält nur den Text
            iWidth = ListView_GetColumnWidth(0)
            ' For the main column the label's left edge is added, so space left of the label
            ' counts. Example: label left 20, moved to 22 by the -2 inflate, text 75 and column
            ' 100 give 22 + 75 + 4 = 101 > 100.
            ItemRec = GetSubItemRect(lvhi.iItem, lvhi.iSubItem, LVIR.LVIR_LABEL)
            ItemRec = Rectangle.Inflate(ItemRec, -2, -2)
            Return ItemRec.Left + iTextWidth + 4 > iWidth

        End If
    End Function

    Private Sub m_itemHover(ByVal sender As Object, ByVal e As ItemHoverEventArgs)
        Dim tip As ToolTip

        If e.ItemTextInVisible = True Then

            ' SubItems(0) holds the item's own text, so column 0 takes the same path.
            Dim ss As String = Items(e.Item).SubItems(e.SubItem).Text
            If (m_lastItem <> e.Item) Or (m_lastSubItem <> e.SubItem) Then
                tip = New ToolTip
                ' The tip shows after 10 ms and hides after 2000 ms.
                tip.InitialDelay = 10
                tip.ReshowDelay = 10
                tip.AutoPopDelay = 2000
                tip.SetToolTip(Me, ss)
            End If
        Else
            tip = Nothing
        End If
        ' The last cell is remembered even when its text fits, so hovering the same cell again
        ' creates no new tooltip.
        m_lastItem = e.Item : m_lastSubItem = e.SubItem
    End Sub

    Private Function ListView_GetStringWidth(ByVal psz As String) As Int32
        ' The string is copied to unmanaged memory in the platform's default character set to
        ' match the wide-character message, and freed only after SendMessage has returned with the
        ' measured width.
        Dim ptr As IntPtr = Marshal.StringToHGlobalAuto(psz)
        ListView_GetStringWidth = SendMessage(Handle, LVM_GETSTRINGWIDTHW, 0, ptr)
        Marshal.FreeHGlobal(ptr)
    End Function

    Private Function ListView_GetColumnWidth(ByVal iCol As Int32) As Int32
        Return SendMessage(Handle, LVM_GETCOLUMNWIDTH, iCol, IntPtr.Zero)
    End Function
    Private Sub ListView_SubItemHitTest(ByRef lvhi As LVHITTESTINFO)
        ' The control writes the item, sub-item and flags into the buffer, so it is read back into
        ' lvhi before the memory is freed.
        Dim ptr As IntPtr = Marshal.AllocHGlobal(Marshal.SizeOf(lvhi))
        Marshal.StructureToPtr(lvhi, ptr, True)
        SendMessage(Handle, LVM_SUBITEMHITTEST, IntPtr.Zero, ptr)
        lvhi = Marshal.PtrToStructure(ptr, GetType(LVHITTESTINFO))
        Marshal.FreeHGlobal(ptr)
    End Sub

#End Region


End Class


''' <summary>
''' Sorts rows by the text of one column. Numbers are compared as text, so "10" sorts before "9".
''' </summary>
Friend Class ListViewComparer
    Implements System.Collections.IComparer
    'Container für Spaltennummer und Richtung.
    Private m_ColumnNumber As Integer
    Private m_SortOrder As System.Windows.Forms.SortOrder
    '...Konstrukor der Klasse speichert diese Informationen:
    Public Sub New(ByVal column_number As Integer, ByVal sort_order As System.Windows.Forms.SortOrder)
        m_ColumnNumber = column_number
        m_SortOrder = sort_order
    End Sub
    '...Funktion vergleicht zwei übergebene Objekte
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare

        'Objekte in Items umwandeln
        Dim item_x As System.Windows.Forms.ListViewItem = x
        Dim item_y As System.Windows.Forms.ListViewItem = y

        'Text in der gewünschten Spalte extrahieren
        'Unterschied zwischen Groß-/Kleinschreibung
        Dim str_x As String
        ' Rows with fewer cells than the column index count as empty text and come first when
        ' ascending.
        If item_x.SubItems.Count <= m_ColumnNumber Then
            str_x = ""
        Else
            str_x = item_x.SubItems(m_ColumnNumber).Text
        End If
        Dim str_y As String
        If item_y.SubItems.Count <= m_ColumnNumber Then
            str_y = ""
        Else
            str_y = item_y.SubItems(m_ColumnNumber).Text
        End If
        'Wörterbuch in umgekehrter Richtung:
        If m_SortOrder = SortOrder.Ascending Then
            Return String.Compare(str_x, str_y)
        Else
            ' Descending swaps the arguments instead of negating the result.
            Return String.Compare(str_y, str_x)
        End If

    End Function
End Class

''' <summary>
''' Stellt die Parameter bei einem Event auf den ToolTip-Text zur Verfügung.
''' </summary>
''' <remarks></remarks>
Public Class ItemHoverEventArgs
    Inherits System.EventArgs


    ' Eigenschaft(Felder) die zurückgeliefert werden
    Protected m_item As Int32
    Protected m_subitem As Int32
    Protected m_itemTextVisible As Boolean

    Public Property Item As Int32
        Get
            Return m_item
        End Get
        Set(ByVal value As Int32)
            m_item = value
        End Set
    End Property
    Public Property SubItem As Int32
        Get
            Return m_subitem
        End Get
        Set(ByVal value As Int32)
            m_subitem = value
        End Set
    End Property
    ''' <summary>
    ''' True when the cell's text is wider than its column, as measured by IsItemTextHidden.
    ''' </summary>
    Public Property ItemTextInVisible As Boolean
        Get
            Return m_itemTextVisible
        End Get
        Set(ByVal value As Boolean)
            m_itemTextVisible = value
        End Set
    End Property
End Class

End Namespace
