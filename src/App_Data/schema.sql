CREATE TABLE ImportErrors (UserID TEXT, ImportDate DATETIME, ImportTable TEXT, Description TEXT);
CREATE TABLE GridSettings (UserID TEXT, GridName TEXT, ScreenResolution TEXT, PageSize INTEGER);
