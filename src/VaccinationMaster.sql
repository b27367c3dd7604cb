-- VaccinationMaster.sdf: 変換マスタ, the phrases of the entry dialogs.
-- 分類 1 vaccination times, 2 BCG (%DATE% / %日付% take the date), 3 antibody tests, 5 tuberculin notes.
CREATE TABLE 変換マスタ (
    分類 INT NOT NULL,
    日本文 NVARCHAR(500),
    英文 NVARCHAR(500)
);

INSERT INTO 変換マスタ (分類, 日本文, 英文) VALUES (1, '接種済み（日付不明）', 'Vaccinated (date unknown)');
INSERT INTO 変換マスタ (分類, 日本文, 英文) VALUES (1, '未接種', 'Not vaccinated');
INSERT INTO 変換マスタ (分類, 日本文, 英文) VALUES (2, '%日付% 接種済み（瘢痕あり）', 'Vaccinated on %DATE% (scar present)');
INSERT INTO 変換マスタ (分類, 日本文, 英文) VALUES (2, '%日付% 接種済み（瘢痕なし）', 'Vaccinated on %DATE% (no scar)');
INSERT INTO 変換マスタ (分類, 日本文, 英文) VALUES (3, 'EIA法 IgG', 'EIA IgG');
INSERT INTO 変換マスタ (分類, 日本文, 英文) VALUES (3, 'HI法', 'HI');
INSERT INTO 変換マスタ (分類, 日本文, 英文) VALUES (5, '胸部X線検査（%日付%）異常なし。', 'Chest X-ray on %DATE%: normal.');
INSERT INTO 変換マスタ (分類, 日本文, 英文) VALUES (5, '結核の症状なし。', 'No symptoms of tuberculosis.');
