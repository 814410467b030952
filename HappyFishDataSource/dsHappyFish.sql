-- The tables of dsHappyFish for a new HappyFish data file (SQLite). HFDataSetConfiguration runs
-- this script when it is asked to create the database. Column types follow the dataset's
-- columns; each AutoIncrement column of the dataset is the table's identity key.
-- feedGroupMembers, feedGroupSearchMembers, ungroupedFeeds and ungroupedSearches are not
-- tables here: their TableAdapters read them from feeds, searches and feedGroupMembership.

CREATE TABLE [applicationSettings] (
    [appSettingID] integer primary key autoincrement,
    [installationID] nvarchar(128),
    [timerOn] integer,
    [suppressAutoFamiliarize] integer,
    [syncIfNewMaterial] integer,
    [showUnreadOnly] integer,
    [showItemType] integer,
    [operatingMode] integer,
    [downloadMode] integer,
    [defaultSavePath] ntext,
    [makeSubDirs] integer,
    [devicePollAtStartup] integer,
    [locationX] integer,
    [locationY] integer,
    [winWidth] integer,
    [winHeight] integer,
    [suppressFeedCheckResult] integer,
    [playnotificationsound] integer,
    [downloadTimeout] integer,
    [resumeDownloads] integer,
    [maxSimultaneousDownloads] integer,
    [checkIntervalUnit] integer,
    [checkIntervalCount] integer,
    [checkStartTime] bigint,
    [browserHomePageOption] integer,
    [customHomePage] nvarchar(2048),
    [showFeedDetails] integer,
    [showItemDetails] integer,
    [defaultSyncItemCount] integer
);

CREATE TABLE [devices] (
    [deviceid] integer primary key autoincrement,
    [devicetype] integer,
    [devicetag] nvarchar(256),
    [name] nvarchar(256),
    [autosync] integer,
    [syncdir] nvarchar(520),
    [devicespecificsettings] nvarchar(50)
);

CREATE TABLE [feedCategories] (
    [categoryid] integer primary key autoincrement,
    [feedid] integer,
    [category] nvarchar(2048),
    [domain] nvarchar(2048)
);

CREATE TABLE [feedGroupMembership] (
    [membershipid] integer primary key autoincrement,
    [feedgroupid] integer,
    [feedid] integer,
    [issearch] bit
);

CREATE TABLE [feedGroups] (
    [feedgroupid] integer primary key autoincrement,
    [groupname] nvarchar(100),
    [forecolor] integer,
    [backcolor] integer
);

CREATE TABLE [feeds] (
    [feedid] integer primary key autoincrement,
    [feedURL] nvarchar(2048),
    [dateAdded] datetime,
    [localDirectory] nvarchar(520),
    [scheduleType] integer,
    [skipDownload] integer,
    [title] nvarchar(256),
    [link] nvarchar(2048),
    [description] nvarchar(1024),
    [language] nvarchar(50),
    [copyright] nvarchar(256),
    [managingEditor] nvarchar(128),
    [webMaster] nvarchar(128),
    [pubdate] datetime,
    [lastbuilddate] datetime,
    [ttl] integer,
    [rating] nvarchar(256),
    [skiphours] nvarchar(10),
    [skipdays] nvarchar(10),
    [autodeletetype] integer,
    [autodeleteintervalcount] integer,
    [autodeleteinterval] integer,
    [keepcount] integer,
    [retainenclosures] integer,
    [lastpruned] datetime,
    [changeid3title] integer,
    [id3title] nvarchar(100),
    [changeid3artist] integer,
    [id3artist] nvarchar(100),
    [changeid3album] integer,
    [id3album] nvarchar(100),
    [changeid3year] integer,
    [id3year] nvarchar(100),
    [changeid3genre] integer,
    [id3genre] nvarchar(100),
    [renamefilestomatchitemtitle] integer,
    [checklast] datetime,
    [checknext] datetime,
    [checkintervalunit] integer,
    [checkintervalcount] integer,
    [checkstarttime] bigint,
    [downloadcount] integer,
    [imageurl] ntext,
    [imagetitle] nvarchar(128),
    [imagelink] ntext,
    [imagewidth] integer,
    [imageheight] integer,
    [imagedescription] nvarchar(256)
);

CREATE TABLE [feedSynchronizations] (
    [feedsyncid] integer primary key autoincrement,
    [feedid] integer,
    [deviceid] integer,
    [syncProfileType] integer,
    [recentCount] integer,
    [dosync] integer,
    [syncdone] integer
);

CREATE TABLE [feedTags] (
    [feedtagid] integer primary key autoincrement,
    [tagid] integer
);

CREATE TABLE [itemCategories] (
    [categoryid] integer primary key autoincrement,
    [itemid] integer,
    [category] nvarchar(2048),
    [domain] nvarchar(2048)
);

CREATE TABLE [items] (
    [itemid] integer primary key autoincrement,
    [feedid] integer,
    [title] nvarchar(256),
    [link] nvarchar(2048),
    [description] ntext,
    [author] nvarchar(128),
    [comments] ntext,
    [guid] nvarchar(2048),
    [ispermalink] integer,
    [pubdate] datetime,
    [source] nvarchar(256),
    [sourceurl] ntext,
    [isread] integer,
    [dateaquired] datetime,
    [deleted] integer,
    [hfcomment] nvarchar(256),
    [enclosureurl] nvarchar(2048),
    [enclosurelength] bigint,
    [enclosurefiletype] nvarchar(50),
    [enclosurelocalpath] nvarchar(520),
    [enclosuredownloaddate] datetime,
    [enclosurestate] integer,
    [itemcolor] integer
);

CREATE TABLE [itemSynchronizations] (
    [itemsyncid] integer primary key autoincrement,
    [itemid] integer,
    [deviceid] integer,
    [dosync] integer,
    [syncdone] integer
);

CREATE TABLE [itemTags] (
    [itemtagid] integer primary key autoincrement,
    [tagid] integer
);

CREATE TABLE [searches] (
    [searchID] integer primary key autoincrement,
    [searchTitle] nvarchar(100) not null unique
);

CREATE TABLE [searchRules] (
    [searchRuleID] integer primary key autoincrement,
    [searchRule] image,
    [searchSequence] integer,
    [searchID] integer
);

CREATE TABLE [tags] (
    [tagid] integer primary key autoincrement,
    [tag] nvarchar(100)
);

-- The one settings row the program reads. @installationID is a new GUID and @defaultSavePath the
-- folder of the data file. checkStartTime is a TimeSpan in ticks (0 = midnight).
INSERT INTO [applicationSettings] ([installationID], [timerOn], [suppressAutoFamiliarize], [syncIfNewMaterial],
    [showUnreadOnly], [showItemType], [operatingMode], [downloadMode], [defaultSavePath], [makeSubDirs],
    [devicePollAtStartup], [locationX], [locationY], [winWidth], [winHeight], [suppressFeedCheckResult],
    [playnotificationsound], [downloadTimeout], [resumeDownloads], [maxSimultaneousDownloads],
    [checkIntervalUnit], [checkIntervalCount], [checkStartTime], [browserHomePageOption], [customHomePage],
    [showFeedDetails], [showItemDetails], [defaultSyncItemCount])
VALUES (@installationID, 1, 0, 1,
    0, 0, 0, 0, @defaultSavePath, 1,
    1, 50, 50, 800, 600, 0,
    0, 60, 1, 2,
    1, 1, 0, 0, '',
    1, 1, 5);
