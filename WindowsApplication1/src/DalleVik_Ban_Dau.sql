-- Schema and starting data of the database 'DalleVik Ban Đầu' that BackEnd and WebApplication1 use.
CREATE TABLE Mon (
    MonID int NOT NULL PRIMARY KEY,
    TenMon nvarchar(50) NOT NULL,
    DonGia int NOT NULL,
    Anh image NULL
)
GO
CREATE TABLE GoiMon (
    IDGoiMon int IDENTITY(1,1) PRIMARY KEY,
    MonID int NOT NULL REFERENCES Mon (MonID),
    BanID int NOT NULL,
    ThoiDiemGoi datetime NOT NULL DEFAULT (getdate()),
    ThoiDiemPhucVu datetime NULL,
    TrangThai nvarchar(10) NOT NULL DEFAULT ('sansang')
)
GO
CREATE TABLE GoiTT (
    GoiTTID int NOT NULL PRIMARY KEY,
    ThoiDiem datetime NULL,
    TrangThai nvarchar(10) NULL
)
GO
CREATE TABLE HoaDon (
    HoaDonID int IDENTITY(1,1) PRIMARY KEY,
    BanID int NOT NULL,
    TongTien int NOT NULL,
    ThoiDiem datetime NOT NULL
)
GO
CREATE TABLE HoaDon_GoiMon (
    HoaDonID int NOT NULL,
    IDGoiMon int NOT NULL
)
GO
CREATE TABLE AppScopeVar (
    varname nvarchar(20) NOT NULL,
    varvalue nvarchar(50) NULL
)
GO
CREATE VIEW ViewGoiMon AS
SELECT g.BanID, g.ThoiDiemGoi, m.Anh, m.TenMon, g.IDGoiMon
FROM GoiMon g JOIN Mon m ON m.MonID = g.MonID
WHERE g.TrangThai = 'sansang'
GO
-- The items' SELECT comes last: the SQL Server stand-in takes the column types of a view from it.
CREATE VIEW BackBillView AS
SELECT g.BanID, SUM(m.DonGia) AS DonGia, NULL AS ThoiDiemPhucVu, 'tong cong' AS TenMon, NULL AS Anh
FROM GoiMon g JOIN Mon m ON m.MonID = g.MonID
WHERE g.TrangThai = 'daxong'
GROUP BY g.BanID
UNION ALL
SELECT g.BanID, m.DonGia, g.ThoiDiemPhucVu, m.TenMon, m.Anh
FROM GoiMon g JOIN Mon m ON m.MonID = g.MonID
WHERE g.TrangThai = 'daxong'
GO
CREATE VIEW ViewDoanhSo AS
SELECT HoaDonID, BanID, TongTien, ThoiDiem FROM HoaDon
GO
INSERT INTO Mon (MonID, TenMon, DonGia) VALUES (1, N'Phở bò', 45000);
INSERT INTO Mon (MonID, TenMon, DonGia) VALUES (2, N'Cơm gà', 40000);
INSERT INTO Mon (MonID, TenMon, DonGia) VALUES (3, N'Cà phê sữa', 20000);
INSERT INTO Mon (MonID, TenMon, DonGia) VALUES (4, N'Trà đá', 5000);
INSERT INTO GoiTT (GoiTTID, ThoiDiem, TrangThai) VALUES (1, getdate(), 'ready');
INSERT INTO GoiTT (GoiTTID, ThoiDiem, TrangThai) VALUES (2, getdate(), 'ready');
INSERT INTO GoiTT (GoiTTID, ThoiDiem, TrangThai) VALUES (3, getdate(), 'ready');
INSERT INTO GoiTT (GoiTTID, ThoiDiem, TrangThai) VALUES (4, getdate(), 'ready');
INSERT INTO AppScopeVar (varname, varvalue) VALUES ('orderReq', 'nonew');
INSERT INTO AppScopeVar (varname, varvalue) VALUES ('BillReq', 'nonew');
GO
