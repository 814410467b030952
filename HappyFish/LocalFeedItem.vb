Option Explicit On
Imports HFInterfaces
Imports HappyFishDataSource

''' <summary>
''' The half of LocalFeedItem that reads the item's row: the fields that the properties return
''' are loaded here from the items row and its itemCategories rows.
''' </summary>
Partial Public Class LocalFeedItem

    ''' <summary>
    ''' Loads every field from _drwLFI. An empty column leaves the field at its default (Nothing,
    ''' 0, False), so an item without an enclosure has no local path. The categories come from
    ''' the itemCategories rows of the item: _categories in row order, _categoryDomains keyed by
    ''' category (a repeated category keeps its last domain).
    ''' </summary>
    Private Sub FillItemInfo()
        With _drwLFI
            If Not .IsfeedidNull Then _feedID = .feedid
            If Not .IstitleNull Then _title = .title
            If Not .IslinkNull Then _link = .link
            If Not .IsdescriptionNull Then _description = .description
            If Not .IsauthorNull Then _author = .author
            If Not .IscommentsNull Then _comments = .comments
            If Not .IsguidNull Then _guid = .guid
            If Not .IsispermalinkNull Then _isPermalink = BitToBoolean(.ispermalink)
            If Not .IspubdateNull Then _pubDate = .pubdate
            If Not .IssourceNull Then _source = .source
            If Not .IssourceurlNull Then _sourceURL = .sourceurl
            If Not .IsdateaquiredNull Then _dateAquired = .dateaquired
            If Not .IsisreadNull Then _isRead = BitToBoolean(.isread)
            If Not .IsdeletedNull Then _deleted = BitToBoolean(.deleted)
            If Not .IshfcommentNull Then _hfComment = .hfcomment
            If Not .IsenclosureurlNull Then _enclosureURL = .enclosureurl
            If Not .IsenclosurelengthNull Then _enclosureLength = .enclosurelength
            If Not .IsenclosurefiletypeNull Then _enclosureFileType = .enclosurefiletype
            If Not .IsenclosurelocalpathNull Then _enclosureLocalPath = .enclosurelocalpath
            If Not .IsenclosuredownloaddateNull Then _enclosureDownloadDate = .enclosuredownloaddate
            If Not .IsenclosurestateNull Then _enclosureState = CType(.enclosurestate, ILocalFeedItem.EnclosureStates)
        End With

        _categories = LocalFeed.ReadCategories(_dsHF.itemCategories.Select("itemid = '" & _itemID & "'"), _categoryDomains)
    End Sub

End Class
