-- The WHMISTraining database: the MSDSInfo table as MSDSInfoTableAdapter and the typed data set
-- use it, then the demo rows. Users can only work with the MSDS's supplied with this demo.
-- Preparation dates count back from today: three sheets are older than 1005 days.
CREATE TABLE [MSDSInfo] (
    [MSDSID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ProductName] nvarchar(75) NOT NULL,
    [Supplier] nvarchar(100) NULL,
    [DateEntered] smalldatetime NULL,
    [PreparationDate] smalldatetime NOT NULL,
    [Facility] nvarchar(50) NULL,
    [Active] nvarchar(50) NULL,
    [CompanyPart] nvarchar(50) NULL,
    [SupplierPart] nvarchar(50) NULL
);

INSERT INTO [MSDSInfo] ([ProductName], [Supplier], [DateEntered], [PreparationDate], [Facility], [Active], [CompanyPart], [SupplierPart])
VALUES ('Acetone', 'Northfield Chemical Supply', DATEADD(d, -100, { fn CURDATE() }), DATEADD(d, -120, { fn CURDATE() }), 'Main Plant', 'Yes', 'CP-1001', 'NCS-ACE-4L');
INSERT INTO [MSDSInfo] ([ProductName], [Supplier], [DateEntered], [PreparationDate], [Facility], [Active], [CompanyPart], [SupplierPart])
VALUES ('Isopropyl Alcohol 99%', 'Northfield Chemical Supply', DATEADD(d, -280, { fn CURDATE() }), DATEADD(d, -300, { fn CURDATE() }), 'Main Plant', 'Yes', 'CP-1002', 'NCS-IPA-1L');
INSERT INTO [MSDSInfo] ([ProductName], [Supplier], [DateEntered], [PreparationDate], [Facility], [Active], [CompanyPart], [SupplierPart])
VALUES ('Hydraulic Oil AW 46', 'Lakeside Lubricants Ltd.', DATEADD(d, -1450, { fn CURDATE() }), DATEADD(d, -1500, { fn CURDATE() }), 'Shop', 'Yes', 'CP-2040', 'LL-AW46-20');
INSERT INTO [MSDSInfo] ([ProductName], [Supplier], [DateEntered], [PreparationDate], [Facility], [Active], [CompanyPart], [SupplierPart])
VALUES ('Degreaser Concentrate', 'Brightwater Cleaning Products', DATEADD(d, -180, { fn CURDATE() }), DATEADD(d, -200, { fn CURDATE() }), 'Shop', 'Yes', 'CP-3100', 'BW-DG-5');
INSERT INTO [MSDSInfo] ([ProductName], [Supplier], [DateEntered], [PreparationDate], [Facility], [Active], [CompanyPart], [SupplierPart])
VALUES ('Sodium Hypochlorite 12%', 'Brightwater Cleaning Products', DATEADD(d, -1150, { fn CURDATE() }), DATEADD(d, -1200, { fn CURDATE() }), 'Water Treatment', 'No', 'CP-3150', 'BW-SH12');
INSERT INTO [MSDSInfo] ([ProductName], [Supplier], [DateEntered], [PreparationDate], [Facility], [Active], [CompanyPart], [SupplierPart])
VALUES ('Flux Core Welding Wire', 'Keystone Welding & Gas', DATEADD(d, -80, { fn CURDATE() }), DATEADD(d, -90, { fn CURDATE() }), 'Fabrication', 'Yes', 'CP-4010', 'KW-FC-035');
INSERT INTO [MSDSInfo] ([ProductName], [Supplier], [DateEntered], [PreparationDate], [Facility], [Active], [CompanyPart], [SupplierPart])
VALUES ('Propane Cylinder', 'Keystone Welding & Gas', DATEADD(d, -1900, { fn CURDATE() }), DATEADD(d, -2000, { fn CURDATE() }), 'Fabrication', 'No', 'CP-4020', 'KW-LP-20');
