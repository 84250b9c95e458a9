-- 契約書管理システムDB のスキーマ（SQLite）。Jet の代替（stubs/OleDb）がこのファイルから作ったデータベースを開く。
-- 作り方: sqlite3 <DbPath のファイル> < schema.sql

CREATE TABLE M_取引先 (
    取引先コード TEXT PRIMARY KEY,
    取引先名 TEXT,
    取引先名カナ TEXT,
    自社表示フラグ TEXT,
    取引先表示フラグ TEXT,
    郵便番号 TEXT,
    都道府県 TEXT,
    市区町村 TEXT,
    番地 TEXT,
    ビル名 TEXT,
    電話番号 TEXT,
    FAX番号 TEXT,
    締日 TEXT,
    支払日 TEXT,
    請求期限日 TEXT,
    備考 TEXT,
    削除フラグ TEXT,
    登録日時 DATETIME,
    最終更新日時 DATETIME
);

CREATE TABLE M_担当者 (
    担当者コード TEXT PRIMARY KEY,
    担当者名 TEXT,
    担当者名カナ TEXT,
    取引先コード TEXT,
    連絡先電話番号 TEXT,
    メールアドレス TEXT,
    削除フラグ TEXT,
    登録日時 DATETIME,
    最終更新日時 DATETIME
);

CREATE TABLE M_契約書種別 (
    契約書種別コード TEXT PRIMARY KEY,
    契約書種別名称 TEXT,
    削除フラグ TEXT,
    登録日時 DATETIME,
    最終更新日時 DATETIME
);

CREATE TABLE M_契約区分 (
    契約区分コード TEXT PRIMARY KEY,
    契約区分名称 TEXT,
    契約書種別コード TEXT,
    削除フラグ TEXT
);

CREATE TABLE S_受発注区分 (
    受発注区分コード TEXT PRIMARY KEY,
    受発注区分名称 TEXT
);

INSERT INTO S_受発注区分 VALUES ('01', '受注');
INSERT INTO S_受発注区分 VALUES ('02', '発注');
INSERT INTO S_受発注区分 VALUES ('03', 'その他');

CREATE TABLE T_契約 (
    契約書番号 TEXT PRIMARY KEY,
    契約書種別コード TEXT,
    受発注区分コード TEXT,
    契約書名 TEXT,
    契約件名 TEXT,
    自社コード TEXT,
    自社担当者コード TEXT,
    取引先コード１ TEXT,
    取引先コード２ TEXT,
    契約締結日 DATETIME,
    契約期間開始日 DATETIME,
    契約期間終了日 DATETIME,
    取引先担当者コード１ TEXT,
    取引先担当者コード２ TEXT,
    締日 TEXT,
    支払日 TEXT,
    請求期限日 TEXT,
    委託料内容１ TEXT,
    委託料内容２ TEXT,
    諸費用１ TEXT,
    諸費用２ TEXT,
    備考 TEXT,
    削除フラグ TEXT,
    登録日時 DATETIME,
    最終更新日時 DATETIME
);

CREATE TABLE T_契約関連付け (
    契約書番号１ TEXT,
    契約書番号２ TEXT,
    削除フラグ TEXT,
    登録日時 DATETIME,
    最終更新日時 DATETIME
);

CREATE TABLE T_契約ファイル (
    契約書番号 TEXT,
    ファイル番号 TEXT,
    表示名 TEXT,
    保存名 TEXT
);
