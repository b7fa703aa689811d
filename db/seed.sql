-- Seed data: what the page's jobs read. Infusions are dated from the current chart day.
INSERT INTO nurse_station VALUES
    ('W1', 'Ward 1 - Medical', true),
    ('W2', 'Ward 2 - Surgical', false);

INSERT INTO inpatient VALUES
    ('IP1001', 'PT1001', 'Asha Menon', 'Female', current_date - interval '46 years 3 months 12 days', now() - interval '3 days', 'Ravi Kumar', 'W1', 'General Ward A', 'B101', 'A-01'),
    ('IP1002', 'PT1002', 'John Mathew', 'Male', current_date - interval '5 months 4 days', now() - interval '1 day', 'Leela Nair', 'W2', 'Private Room 12', 'B212', 'P-12'),
    ('IP1003', 'PT1003', 'Fatima Rahman', 'Female', current_date - interval '71 years', now() - interval '6 days', 'Ravi Kumar', 'W2', 'General Ward B', 'B305', 'B-05');

INSERT INTO io_item (category, item) VALUES
    ('FIRSTIN', 'Water'), ('FIRSTIN', 'Milk'), ('FIRSTIN', 'Normal Saline Irrigation'),
    ('SECONDIN', 'Normal Saline 0.9%'), ('SECONDIN', 'Ringer Lactate'),
    ('THIRDIN', 'Ryle''s Tube Feed'),
    ('FOURTHOUT', 'Vomitus'), ('FOURTHOUT', 'Stool'),
    ('FIRSTOUT', 'Bladder Wash Return');

-- The current chart day starts at 06:00 today, or yesterday before 06:00.
INSERT INTO infusion (ip_no, item, start_time, qty)
SELECT 'IP1001', t.item, (now() - interval '6 hours')::date + interval '6 hours' + t.offs, t.qty
FROM (VALUES ('Normal Saline 0.9%', interval '2 hours', 500.0), ('Dextrose 5%', interval '4 hours 30 minutes', 250.0)) AS t(item, offs, qty);
-- An infusion of IP1003 on the chart day before, which has no chart.
INSERT INTO infusion (ip_no, item, start_time, qty)
VALUES ('IP1003', 'Ringer Lactate', (now() - interval '6 hours')::date - 1 + interval '14 hours', 400.0);
