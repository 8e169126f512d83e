CREATE TABLE Ögrenciler (
    id INTEGER PRIMARY KEY,
    sınıf TEXT,
    okulno TEXT,
    adısoyadı TEXT,
    cinsiyeti TEXT,
    yabancıdili TEXT,
    resimyolu TEXT,
    AynıSalon TEXT,
    ayrısoru TEXT,
    bep TEXT
);

CREATE TABLE Ögrencidersleri (
    id INTEGER PRIMARY KEY,
    ögrsınıf TEXT,
    ögrno TEXT,
    ögrad TEXT,
    ögrcins TEXT,
    ögrybdil TEXT,
    dersadı TEXT,
    sınavkodu TEXT,
    sınavtarihi TEXT,
    sınavgünü TEXT,
    sınavsaati TEXT,
    ayrısoru TEXT
);

CREATE TABLE Salonlar (
    id INTEGER PRIMARY KEY,
    salonadı TEXT,
    bina TEXT,
    kat TEXT,
    tür TEXT,
    kapasite TEXT
);

CREATE TABLE sınıfdersleri (
    id INTEGER PRIMARY KEY,
    sınıfadı TEXT,
    dersadı TEXT
);

CREATE TABLE DersÖgretmenleri (
    id INTEGER PRIMARY KEY,
    sınıfadı TEXT,
    dersadı TEXT,
    ögretmenadı TEXT
);

CREATE TABLE OturmaDüzenleri (
    id INTEGER PRIMARY KEY,
    salonadı TEXT,
    sıradurumu TEXT,
    grupsayısı TEXT,
    kürsü TEXT,
    sırasayısı1 TEXT,
    sırasayısı2 TEXT,
    sırasayısı3 TEXT,
    sırasayısı4 TEXT,
    sırasayısı5 TEXT,
    sırasayısı6 TEXT
);

CREATE TABLE KurumBilgileri (
    id INTEGER PRIMARY KEY,
    okuladı TEXT,
    ili TEXT,
    ilçe TEXT,
    müdür TEXT,
    ögretimyılı TEXT,
    dönem TEXT,
    ortaksınavadı TEXT,
    başlık TEXT,
    düzenadsoyad TEXT,
    düzenünvan TEXT,
    sinavdosyayolu TEXT
);
