-- The template database valnevik.accdb, that the program copies into the user's data folder on its
-- first start. The build makes it beside valnevik.exe with sqlite3 (DAO hands on to SQLite here; see
-- stubs/Dao). A DAO index named N on table T is the SQLite index "T.N".
CREATE TABLE 知識結構 (ID INTEGER PRIMARY KEY AUTOINCREMENT, 名稱 TEXT COLLATE NOCASE, 最大節點ID INTEGER, 類型 INTEGER, 範本 INTEGER);
CREATE UNIQUE INDEX "知識結構.primarykey" ON 知識結構 (ID);
CREATE TABLE 文件 (ID INTEGER PRIMARY KEY AUTOINCREMENT, 名稱 TEXT COLLATE NOCASE, 最大檔名ID INTEGER);
CREATE UNIQUE INDEX "文件.primarykey" ON 文件 (ID);
CREATE TABLE 文件檔名 (文件ID INTEGER, 檔名ID INTEGER, 名稱 TEXT COLLATE NOCASE, 序號 INTEGER);
CREATE INDEX "文件檔名.File" ON 文件檔名 (文件ID, 檔名ID);
CREATE TABLE 樹狀結構 (樹狀結構ID INTEGER, 節點ID INTEGER, 名稱 TEXT COLLATE NOCASE, Father INTEGER, Son INTEGER, Brother INTEGER);
CREATE INDEX "樹狀結構.Node" ON 樹狀結構 (樹狀結構ID, 節點ID);
CREATE INDEX "樹狀結構.Father" ON 樹狀結構 (樹狀結構ID, Father);
CREATE TABLE 文件標誌 (樹狀結構ID INTEGER, NodeID INTEGER, 文件ID INTEGER, 起始檔案 INTEGER, 起始位置 INTEGER, 終結檔案 INTEGER, 終結位置 INTEGER);
CREATE INDEX "文件標誌.Node" ON 文件標誌 (樹狀結構ID, NodeID, 文件ID);
CREATE TABLE 文件和知識結構的連結 (文件ID INTEGER, 樹狀結構ID INTEGER);
