-- TFSites: the list of site databases and stations, and the settings shared by all sites.
-- Loaded by the SQL Server stand-in (stubs/SqlServer) when its TFSites database is missing.

CREATE TABLE [dbo].[Sites] (
    [SiteID] INT IDENTITY (1, 1) NOT NULL,
    [Name] VARCHAR (30) NULL CONSTRAINT [DF_Sites_Name] DEFAULT (''),
    [Code] VARCHAR (30) NULL CONSTRAINT [DF_Sites_Code] DEFAULT (''),
    [IsTraining] BIT NOT NULL CONSTRAINT [DF_Sites_IsTraining] DEFAULT (0),
    [IsActive] BIT NOT NULL CONSTRAINT [DF_Sites_IsActive] DEFAULT (1),
    CONSTRAINT [PK_Sites] PRIMARY KEY CLUSTERED ([SiteID] ASC)
)

CREATE TABLE [dbo].[Stations] (
    [StationID] INT IDENTITY (1, 1) NOT NULL,
    [ComputerName] VARCHAR (50) NULL CONSTRAINT [DF_Stations_ComputerName] DEFAULT (''),
    [Version] VARCHAR (20) NOT NULL CONSTRAINT [DF_Stations_Version] DEFAULT ('0.0.0.0'),
    [LastError] VARCHAR (MAX) NOT NULL CONSTRAINT [DF_Stations_LastError] DEFAULT (''),
    [MachineIsServer] BIT NOT NULL CONSTRAINT [DF_Stations_MachineIsServer] DEFAULT (0),
    CONSTRAINT [PK_Stations] PRIMARY KEY CLUSTERED ([StationID] ASC)
)

CREATE TABLE [dbo].[Registry] (
    [RegistryID] INT IDENTITY (1, 1) NOT NULL,
    [Priority] INT NOT NULL DEFAULT (0),
    [ID] INT NOT NULL DEFAULT (0),
    [Name] VARCHAR (100) NOT NULL,
    [Value] VARCHAR (MAX) NULL,
    [UserID] INT NOT NULL DEFAULT (0),
    [StationID] INT NOT NULL DEFAULT (0),
    [SiteID] INT NOT NULL DEFAULT (0),
    [CacheItem] BIT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_Registry] PRIMARY KEY CLUSTERED ([RegistryID] ASC)
)

CREATE INDEX [IX_Registry_Name] ON [dbo].[Registry] ([Name] ASC, [Priority] ASC, [ID] ASC)

CREATE TABLE [dbo].[RegPriorityAssignments] (
    [Name] CHAR (50) NOT NULL,
    [Priority] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_RegPriorityAssignments] PRIMARY KEY CLUSTERED ([Name] ASC)
)

CREATE TABLE [dbo].[RegistryHistory] (
    [RegistryHistoryID] INT IDENTITY (1, 1) NOT NULL,
    [Name] VARCHAR (100) NOT NULL,
    [ID] INT NOT NULL DEFAULT (0),
    [Priority] INT NOT NULL DEFAULT (0),
    [OldValue] VARCHAR (MAX) NULL,
    [NewValue] VARCHAR (MAX) NULL,
    [DateChanged] DATETIME NOT NULL DEFAULT (GETDATE()),
    [UserID] INT NOT NULL DEFAULT (0),
    [StationID] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_RegistryHistory] PRIMARY KEY CLUSTERED ([RegistryHistoryID] ASC)
)
