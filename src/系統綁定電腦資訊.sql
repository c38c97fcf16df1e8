CREATE TABLE 系統綁定電腦資訊 (
    MAC碼 NVARCHAR(50),
    硬碟ID NVARCHAR(50),
    硬碟序列 NVARCHAR(100),
    磁盘型態 NVARCHAR(100)
);
