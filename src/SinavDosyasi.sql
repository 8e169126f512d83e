CREATE TABLE SınavDagıtım (
    id INTEGER PRIMARY KEY,
    sınavkodu TEXT,
    sınavtarihi TEXT,
    sınavgünü TEXT,
    sınavsaati TEXT,
    ögrsınıf TEXT,
    ögrno TEXT,
    ögradısoyadı TEXT,
    ögrcinsiyet TEXT,
    ögryabancıdil TEXT,
    dersadı TEXT,
    salonadı TEXT,
    binakat TEXT,
    yerno TEXT,
    sıra TEXT,
    soruyolu1 TEXT,
    soruyolu2 TEXT,
    soruyolu3 TEXT,
    soruyolu4 TEXT,
    sorugrup TEXT,
    sayfasay TEXT,
    görevliögretmen TEXT,
    dgtmkodu TEXT,
    atamakayıt TEXT,
    girmedi TEXT
);

CREATE TABLE PRGTarihler (
    id INTEGER PRIMARY KEY,
    kod TEXT,
    tarih TEXT,
    gün TEXT,
    saat TEXT,
    tamam TEXT
);

CREATE TABLE SınavProgramı (
    id INTEGER PRIMARY KEY,
    kod TEXT,
    tarih TEXT,
    gün TEXT,
    saat TEXT,
    sınıf TEXT,
    ders TEXT,
    seviyeders TEXT,
    ögrsay TEXT
);

CREATE TABLE Ögretmengörevleri (
    id INTEGER PRIMARY KEY,
    sınavkodu TEXT,
    salonadı TEXT,
    ögrtad TEXT
);
