-- Table the import forms keep their saved settings in (CLS_EXCEL_IMPORT_CNF).
CREATE TABLE EXCEL_IMPORT_CNF (
    TemplateCode INT NOT NULL PRIMARY KEY,
    BookCode INT NOT NULL,
    BookName NVARCHAR(200) NOT NULL,
    LastFileImported NVARCHAR(400) NOT NULL,
    LastImportDate DATETIME NOT NULL,
    WorkSheetName NVARCHAR(100) NOT NULL,
    ColumnCode NVARCHAR(MAX) NOT NULL,
    ColumnName NVARCHAR(MAX) NOT NULL,
    ColumnType NVARCHAR(MAX) NOT NULL,
    IncludeColumn NVARCHAR(MAX) NOT NULL
);
