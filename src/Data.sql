-- ChapFactor's database. The build makes Data.sdf from it beside ChapFactor.exe (sqlite3).
-- The grids address columns by position, so the order of the columns matters. Amounts the code
-- writes as formatted text (baha "1,250,000", takhfif "1,000") are text columns.
CREATE TABLE factorha (
    id integer PRIMARY KEY AUTOINCREMENT,
    number nvarchar(50),
    date nvarchar(50),
    noe nvarchar(50),
    vaziat nvarchar(50),
    kharidar nvarchar(200),
    maliat nvarchar(50),
    takhfif nvarchar(50),
    mablaghkol money,
    pardakhti money,
    ghaleb nvarchar(50),
    ravesh nvarchar(50),
    tozihchap nvarchar(500),
    tozihat nvarchar(500),
    tarikhv nvarchar(50),
    takhfifpercent nvarchar(10) NOT NULL DEFAULT 'False',
    mohrcheck nvarchar(10) NOT NULL DEFAULT 'False'
);
CREATE TABLE fdetails (
    id integer PRIMARY KEY AUTOINCREMENT,
    number nvarchar(50),
    radif integer,
    code nvarchar(50),
    kala nvarchar(200),
    meghdar integer,
    vahed nvarchar(50),
    baha nvarchar(50),
    bahakol money,
    maliat money,
    mablaghkol money
);
CREATE TABLE kalaha (
    id integer PRIMARY KEY AUTOINCREMENT,
    code nvarchar(50) UNIQUE,
    kala nvarchar(200),
    baha nvarchar(50),
    vahed nvarchar(50),
    tozihat nvarchar(500)
);
CREATE TABLE moshtarian (
    id integer PRIMARY KEY AUTOINCREMENT,
    name nvarchar(200) UNIQUE,
    company nvarchar(200) NOT NULL DEFAULT '',
    mobile nvarchar(50) NOT NULL DEFAULT '',
    telefone nvarchar(50) NOT NULL DEFAULT '',
    email nvarchar(100) NOT NULL DEFAULT '',
    address nvarchar(500) NOT NULL DEFAULT '',
    sheghtesadi nvarchar(50) NOT NULL DEFAULT '',
    shmelli nvarchar(50) NOT NULL DEFAULT '',
    shsabt nvarchar(50) NOT NULL DEFAULT '',
    shposti nvarchar(50) NOT NULL DEFAULT '',
    tozihat nvarchar(500) NOT NULL DEFAULT ''
);
CREATE TABLE settings (
    name nvarchar(200) NOT NULL DEFAULT '',
    password nvarchar(100) NOT NULL DEFAULT '',
    company nvarchar(200) NOT NULL DEFAULT '',
    telefone nvarchar(50) NOT NULL DEFAULT '',
    sheghtesadi nvarchar(50) NOT NULL DEFAULT '',
    shmelli nvarchar(50) NOT NULL DEFAULT '',
    shsabt nvarchar(50) NOT NULL DEFAULT '',
    shposti nvarchar(50) NOT NULL DEFAULT '',
    address nvarchar(500) NOT NULL DEFAULT '',
    mohr nvarchar(200) NOT NULL DEFAULT '',
    logo nvarchar(200) NOT NULL DEFAULT '',
    pa nvarchar(500) NOT NULL DEFAULT '',
    rcode nvarchar(50) NOT NULL DEFAULT ''
);
INSERT INTO settings DEFAULT VALUES;
