-- Seed data: company 1, three stores, 2 大分類 / 3 分類 / 5 部門, November 2026 and November 2025.
INSERT INTO m_tenpo VALUES (1, 1, '本店'), (1, 2, '駅前店'), (1, 3, '郊外店');
INSERT INTO m_dbnri VALUES (1, 1, '食品'), (1, 2, '日用品');
INSERT INTO m_bunri VALUES (1, 10, '生鮮', 1), (1, 20, '加工食品', 1), (1, 30, '雑貨', 2);
INSERT INTO m_bumon VALUES (1, 1, '青果', 10), (1, 2, '精肉', 10), (1, 3, '菓子', 20), (1, 4, '飲料', 20), (1, 5, '洗剤', 30);
INSERT INTO m_siire VALUES (1, 100, '東京青果'), (1, 200, '関東食品'), (1, 300, '日用品商事');
INSERT INTO m_maker VALUES (1, 1000, '山田製菓'), (1, 2000, '川口飲料'), (1, 3000, '花王石鹸');
INSERT INTO m_syohn VALUES (1, 4900000000011, 'りんご', 10, 1), (1, 4900000000028, '牛肉', 10, 2),
    (1, 4900000000035, 'チョコレート', 20, 3), (1, 4900000000042, '緑茶', 20, 4), (1, 4900000000059, '洗濯洗剤', 30, 5);
INSERT INTO m_kmf VALUES (1, 1, '一般客'), (1, 2, '法人会員');
INSERT INTO m_class VALUES (1, 1, '定番'), (1, 2, '特売');
INSERT INTO m_regmf VALUES (1, 1, 'レジ１'), (1, 2, 'レジ２');
INSERT INTO m_tanto VALUES (1, 1, '佐藤一郎', 0), (1, 2, '鈴木花子', 1234), (1, 3, '高橋次郎', 0);
INSERT INTO m_systm VALUES (1, 3, 0);
INSERT INTO m_msg VALUES
    (15, '対象データがありません。'),
    (16, '開始コードより大きいコードを入れて下さい。'),
    (17, '入力内容にエラーがあります。'),
    (20, 'ファイルの書出しに失敗しました。'),
    (21, '書出しを中止しました。'),
    (22, 'ファイルの拡張子が違います。'),
    (23, 'ファイルの拡張子が違います。'),
    (26, '書出し先を指定して下さい。'),
    (27, 'ＣＳＶファイル書出し処理が終了しました。'),
    (28, 'ＰＤＦ書出し先を指定して下さい。'),
    (29, 'ＰＤＦファイル書出し処理が終了しました。'),
    (32, 'パスワードが違います。'),
    (37, '少々お待ち下さい。'),
    (87, '該当なし'),
    (90, '画面定義ファイルが読めません。');

-- 売上: each store, department and day of 2026-11 and 2025-11 has two receipts (receipt 1 and 2)
-- with one product line each; amounts follow the store, department and day so sums can be checked.
INSERT INTO t_uriage (kaisya, tenpo, hiduke, bumon, syohn, siire, maker, kmf, tanto, class, itaku, report, regi, receipt, kosu, urkei, unebik, sori)
SELECT 1, t, y * 10000 + 1100 + d, b,
       CASE b WHEN 1 THEN 4900000000011 WHEN 2 THEN 4900000000028 WHEN 3 THEN 4900000000035 WHEN 4 THEN 4900000000042 ELSE 4900000000059 END,
       CASE WHEN b <= 2 THEN 100 WHEN b <= 4 THEN 200 ELSE 300 END,
       CASE WHEN b <= 3 THEN 1000 WHEN b = 4 THEN 2000 ELSE 3000 END,
       r, 1 + (d % 3), r, 0, b, r, r,
       r + b, (t * 1000 + b * 100 + d * 10) * r, r * b * 10, (t * 100 + b * 20 + d) * r
FROM generate_series(1, 3) t, generate_series(2025, 2026) y, generate_series(1, 30) d, generate_series(1, 5) b, generate_series(1, 2) r
WHERE NOT (y = 2025 AND t = 3);

-- 前年 is smaller: store 1 and 2 in 2025 sold 80 % of the 2026 amount (store 3 opened in 2026).
UPDATE t_uriage SET urkei = urkei * 8 / 10 WHERE hiduke < 20260000;

-- 予算: 2026-11 daily budget per store and department.
INSERT INTO t_yosan SELECT 1, t, 20261100 + d, b, (t * 1000 + b * 100) * 3
FROM generate_series(1, 3) t, generate_series(1, 30) d, generate_series(1, 5) b;

-- 在庫移動: 2026-11 per store, department and day; szai_ta is the day's opening stock (the day before's
-- closing), so opening + purchases + transfers - sold at cost of one day is the stock on hand that evening.
INSERT INTO t_zaiko SELECT 1, t, 20261100 + d, b, t * 10000 + b * 1000 + (d - 1) * (b * 500 + sido - suri), b * 500, sido, suri
FROM generate_series(1, 3) t, generate_series(1, 30) d, generate_series(1, 5) b,
     LATERAL (SELECT CASE WHEN t = 2 THEN 100 ELSE 0 END AS sido, (t * 100 + b * 20) * 2 AS suri) m;
