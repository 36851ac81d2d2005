-- Product use, end of life and avoided emissions, worked out from the model's products ("CarbonInProductDetail",
-- "CarbonInProductCalc"), their product groups, the landfill types and the fuels. Emissions are tonnes CO2 eq. per
-- year with the model's GWP values.
--
-- Landfill methane: of the carbon landfilled, the part not permanently sequestered decomposes; the landfill
-- type's methane correction factor gives the share that decomposes without air, and half of that carbon leaves as
-- methane. What is collected is burned (biogenic CO2, not counted); of the rest the oxidized share becomes CO2.
--   CH4 (t) = C x (1 - sequestered) x MCF x 0.5 x (1 - collected) x (1 - oxidized) x 16/12
-- A landfill of unknown type counts as anaerobic (MCF 1). In a steady state the products made in a year are the
-- products discarded in a year.

CREATE FUNCTION LandfillMethane("Carbon" numeric, "Sequestered" numeric, "CorrectionFactor" numeric,
	"Collected" numeric, "Oxidized" numeric) RETURNS numeric LANGUAGE sql IMMUTABLE AS $$
	SELECT COALESCE($1, 0) * (1 - COALESCE($2, 0)) * COALESCE($3, 1) * 0.5 * (1 - COALESCE($4, 0))
		* (1 - COALESCE($5, 0)) * 16 / 12
$$;

-- Only a model whose boundary is cradle-to-grave counts what happens to its products after they leave the mill.
CREATE FUNCTION ModelIsGrave("ModelID" uuid) RETURNS boolean LANGUAGE sql STABLE AS $$
	SELECT COALESCE((SELECT b."Code" = 'CRADLETOGRAVE' FROM "Model" m JOIN "Lookup" b ON b."LookupID" = m."BoundaryType"
		WHERE m."ModelID" = $1), false)
$$;

-- Emissions while products are used: methane and nitrous oxide from burning biomass energy products, in kg per
-- tonne of product (16 GJ/t at 0.03 kg CH4/GJ and 0.004 kg N2O/GJ). Groups not listed emit nothing in use.
CREATE TABLE "ProductUseFactor" (
	"ProductGroupID" uuid PRIMARY KEY REFERENCES "ProductGroup",
	"CH4Factor" numeric(18,6) NOT NULL,
	"N2OFactor" numeric(18,6) NOT NULL
);

CREATE VIEW "ProductUseFigures" AS
SELECT c."CarbonInProductDetailID", c."ModelID", c."Description", c."CreatedDate", COALESCE(c."GeneralQuantity", 0) AS "Total",
	round(COALESCE(c."GeneralQuantity", 0) * (COALESCE(u."CH4Factor", 0) * m."GwpMethane"
		+ COALESCE(u."N2OFactor", 0) * m."GwpNitrous") / 1000, 4) AS "Emissions",
	COALESCE(c."EmissionType", '00000000-0000-0000-0000-000000000000') AS "EmissionTypeID",
	COALESCE(t."Description", '') AS "EmissionType", COALESCE(t."Code", '') AS "EmissionTypeCode",
	COALESCE(c."AccountedID", n."LookupID") AS "AccountedId",
	COALESCE(a."Description", '') AS "Accounted", COALESCE(a."Code", '') AS "AccountedCode"
FROM "CarbonInProductCalc" c
	JOIN "Model" m ON m."ModelID" = c."ModelID"
	LEFT JOIN "ProductUseFactor" u ON u."ProductGroupID" = c."ProductGroupID"
	LEFT JOIN "Lookup" t ON t."LookupID" = c."EmissionType"
	LEFT JOIN "Lookup" a ON a."LookupID" = c."AccountedID"
	LEFT JOIN "Lookup" n ON n."TypeCode" = 'YESNO' AND n."Code" = 'NO';

-- ProductUse_S: 0 the products and a 'Total' row; 1 'Direct Total', 'Indirect Total' and 'Total'. Emissions
-- accounted for elsewhere are not summed; a product without an emission type counts as indirect, without the
-- accounted choice as not accounted for elsewhere.
CREATE FUNCTION ProductUse_S("ModelID" uuid) RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
DECLARE
	c0 refcursor := 'productuse';
	c1 refcursor := 'productusetotals';
BEGIN
	OPEN c0 FOR SELECT x."CarbonInProductDetailID", x."Description", x."Total", x."Emissions", x."EmissionTypeID",
			x."EmissionType", x."AccountedId", x."Accounted" FROM (
		SELECT p.*, 0 AS n FROM "ProductUseFigures" p WHERE p."ModelID" = ProductUse_S."ModelID"
		UNION ALL
		SELECT '00000000-0000-0000-0000-000000000000', ProductUse_S."ModelID", 'Total', NULL, COALESCE(sum(p."Total"), 0),
			COALESCE(sum(p."Emissions") FILTER (WHERE p."AccountedCode" <> 'YES'), 0),
			'00000000-0000-0000-0000-000000000000', '', '', (SELECT n."LookupID" FROM "Lookup" n WHERE n."TypeCode" = 'YESNO'
				AND n."Code" = 'NO'), '', '', 1
		FROM "ProductUseFigures" p WHERE p."ModelID" = ProductUse_S."ModelID") x
		ORDER BY x.n, x."CreatedDate";
	RETURN NEXT c0;
	OPEN c1 FOR SELECT v."Description", v."Total", v."Emissions" FROM (
		SELECT 1 AS n, 'Direct Total' AS "Description",
			COALESCE(sum(p."Total") FILTER (WHERE p."EmissionTypeCode" = 'DIRECT'), 0) AS "Total",
			COALESCE(sum(p."Emissions") FILTER (WHERE p."EmissionTypeCode" = 'DIRECT' AND p."AccountedCode" <> 'YES'), 0) AS "Emissions"
		FROM "ProductUseFigures" p WHERE p."ModelID" = ProductUse_S."ModelID"
		UNION ALL
		SELECT 2, 'Indirect Total', COALESCE(sum(p."Total") FILTER (WHERE p."EmissionTypeCode" <> 'DIRECT'), 0),
			COALESCE(sum(p."Emissions") FILTER (WHERE p."EmissionTypeCode" <> 'DIRECT' AND p."AccountedCode" <> 'YES'), 0)
		FROM "ProductUseFigures" p WHERE p."ModelID" = ProductUse_S."ModelID"
		UNION ALL
		SELECT 3, 'Total', COALESCE(sum(p."Total"), 0), COALESCE(sum(p."Emissions") FILTER (WHERE p."AccountedCode" <> 'YES'), 0)
		FROM "ProductUseFigures" p WHERE p."ModelID" = ProductUse_S."ModelID") v
		ORDER BY v.n;
	RETURN NEXT c1;
END $$;

-- A type left off keeps the stored one.
CREATE FUNCTION CarbonInProductDetail_EmissionType_U("ProductID" uuid, "DiscardedEmissionType" uuid DEFAULT NULL,
	"ManufacturingEmissionType" uuid DEFAULT NULL, "EmissionType" uuid DEFAULT NULL, "AccountedId" uuid DEFAULT NULL)
	RETURNS void LANGUAGE sql AS $$
	UPDATE "CarbonInProductDetail" SET
		"DiscardedEmissionType" = COALESCE($2, "DiscardedEmissionType"),
		"ManufacturingEmissionType" = COALESCE($3, "ManufacturingEmissionType"),
		"EmissionType" = COALESCE($4, "EmissionType"),
		"AccountedID" = COALESCE($5, "AccountedID")
	WHERE "CarbonInProductDetailID" = $1
$$;

-- End of life: methane from the landfilled products and from the landfilled manufacturing wastes (the mill
-- landfill collects no methane).
CREATE VIEW "EndOfLifeFigures" AS
SELECT c."CarbonInProductDetailID" AS "ProductID", c."ModelID", c."CreatedDate", c."Description" AS "ProductDescription",
	COALESCE(c."GeneralQuantity", 0) AS "ProductQuantity", COALESCE(c."FractionLandfilled", 0) AS "FractionLandFilled",
	round(LandfillMethane(c."CarbonInProduct" * COALESCE(c."FractionLandfilled", 0),
		COALESCE(c."PermanentlySequestered", g."CarbonPermanentlySequestered"), l."MethaneCorrectionFactor",
		c."GeneratedMethane", COALESCE(c."UncollectedMethane", g."UncollectedMethaneOxidized")) * m."GwpMethane", 4)
		AS "MethaneReleasedCO2Eq",
	COALESCE(c."DiscardedEmissionType", '00000000-0000-0000-0000-000000000000') AS "DiscardedEmissionType",
	COALESCE(dt."Description", '') AS "DiscardedEmission", COALESCE(dt."Code", '') AS "DiscardedCode",
	round(COALESCE(c."GeneralQuantity", 0) * COALESCE(c."ManufacturedQuantity", 0), 4) AS "MfgWasteQuantity",
	COALESCE(c."FractionNotLandfilled", 0) AS "FractionWasteLandfilled",
	round(LandfillMethane(COALESCE(c."GeneralQuantity", 0) * COALESCE(c."ManufacturedQuantity", 0)
		* COALESCE(c."ManufacturedBiomassCarbon", 0) * COALESCE(c."FractionNotLandfilled", 0), c."MillSequestered",
		ml."MethaneCorrectionFactor", 0, COALESCE(c."UncollectedMethane", g."UncollectedMethaneOxidized")) * m."GwpMethane", 4)
		AS "MfgWasteMethaneReleasedCO2Eq",
	COALESCE(c."ManufacturingEmissionType", '00000000-0000-0000-0000-000000000000') AS "ManufacturingEmissionType",
	COALESCE(mt."Description", '') AS "ManufacturingEmission", COALESCE(mt."Code", '') AS "ManufacturingCode"
FROM "CarbonInProductCalc" c
	JOIN "Model" m ON m."ModelID" = c."ModelID"
	LEFT JOIN "ProductGroup" g ON g."ProductGroupID" = c."ProductGroupID"
	LEFT JOIN "LandFillType" l ON l."LandFillTypeID" = c."TypeOfLandfill"
	LEFT JOIN "LandFillType" ml ON ml."LandFillTypeID" = c."TypeOfMillLandfill"
	LEFT JOIN "Lookup" dt ON dt."LookupID" = c."DiscardedEmissionType"
	LEFT JOIN "Lookup" mt ON mt."LookupID" = c."ManufacturingEmissionType";

-- EndOfLife_EmissionSummary_S: 0 the products (discarded products and manufacturing wastes), 1 the totals by
-- source then 'Total', 2 'Direct', 'Indirect' and 'Total'. Discarded products count only in a cradle-to-grave
-- model; without an emission type they count as indirect, manufacturing wastes as direct.
CREATE FUNCTION EndOfLife_EmissionSummary_S("ModelID" uuid) RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
DECLARE
	c0 refcursor := 'endoflife';
	c1 refcursor := 'endoflifetotals';
	c2 refcursor := 'endoflifetypes';
	grave boolean := ModelIsGrave(EndOfLife_EmissionSummary_S."ModelID");
BEGIN
	OPEN c0 FOR SELECT e."ProductID", e."ProductDescription", e."ProductQuantity", e."FractionLandFilled",
			e."MethaneReleasedCO2Eq", e."DiscardedEmissionType", e."DiscardedEmission", e."MfgWasteQuantity",
			e."FractionWasteLandfilled", e."MfgWasteMethaneReleasedCO2Eq", e."ManufacturingEmissionType",
			e."ManufacturingEmission"
		FROM "EndOfLifeFigures" e WHERE e."ModelID" = EndOfLife_EmissionSummary_S."ModelID" ORDER BY e."CreatedDate";
	RETURN NEXT c0;
	OPEN c1 FOR SELECT v."Description", v."MethaneEmissions" FROM (
		SELECT 1 AS n, 'Discarded products' AS "Description", COALESCE(sum(e."MethaneReleasedCO2Eq"), 0) AS "MethaneEmissions"
		FROM "EndOfLifeFigures" e WHERE e."ModelID" = EndOfLife_EmissionSummary_S."ModelID"
		HAVING grave
		UNION ALL
		SELECT 2, 'Manufacturing wastes', COALESCE(sum(e."MfgWasteMethaneReleasedCO2Eq"), 0)
		FROM "EndOfLifeFigures" e WHERE e."ModelID" = EndOfLife_EmissionSummary_S."ModelID"
		UNION ALL
		SELECT 3, 'Total', COALESCE(sum(e."MfgWasteMethaneReleasedCO2Eq" + CASE WHEN grave THEN e."MethaneReleasedCO2Eq" ELSE 0 END), 0)
		FROM "EndOfLifeFigures" e WHERE e."ModelID" = EndOfLife_EmissionSummary_S."ModelID") v
		ORDER BY v.n;
	RETURN NEXT c1;
	OPEN c2 FOR SELECT v."Description", v."MethaneEmissions" FROM (
		SELECT 1 AS n, 'Direct' AS "Description", COALESCE(sum(
			CASE WHEN grave AND e."DiscardedCode" = 'DIRECT' THEN e."MethaneReleasedCO2Eq" ELSE 0 END
			+ CASE WHEN e."ManufacturingCode" <> 'INDIRECT' THEN e."MfgWasteMethaneReleasedCO2Eq" ELSE 0 END), 0) AS "MethaneEmissions"
		FROM "EndOfLifeFigures" e WHERE e."ModelID" = EndOfLife_EmissionSummary_S."ModelID"
		UNION ALL
		SELECT 2, 'Indirect', COALESCE(sum(
			CASE WHEN grave AND e."DiscardedCode" <> 'DIRECT' THEN e."MethaneReleasedCO2Eq" ELSE 0 END
			+ CASE WHEN e."ManufacturingCode" = 'INDIRECT' THEN e."MfgWasteMethaneReleasedCO2Eq" ELSE 0 END), 0)
		FROM "EndOfLifeFigures" e WHERE e."ModelID" = EndOfLife_EmissionSummary_S."ModelID"
		UNION ALL
		SELECT 3, 'Total', COALESCE(sum(e."MfgWasteMethaneReleasedCO2Eq" + CASE WHEN grave THEN e."MethaneReleasedCO2Eq" ELSE 0 END), 0)
		FROM "EndOfLifeFigures" e WHERE e."ModelID" = EndOfLife_EmissionSummary_S."ModelID") v
		ORDER BY v.n;
	RETURN NEXT c2;
END $$;

-- Avoided emissions of recycling: recovered fiber used at the mill that would otherwise have been landfilled, one
-- row per product group. A fraction stored as zero takes the group's default; a landfill type left empty counts as
-- anaerobic.
CREATE TABLE "AvoidedRecycled" (
	"AvoidedRecycledID" uuid PRIMARY KEY DEFAULT gen_random_uuid(),
	"ModelID" uuid NOT NULL REFERENCES "Model" ON DELETE CASCADE,
	"ProductGroupID" uuid NOT NULL REFERENCES "ProductGroup",
	"AmountUsed" numeric(18,4) NOT NULL DEFAULT 0,
	"LandfillPotential" numeric(10,4) NOT NULL DEFAULT 0,
	"StoredCarbon" numeric(10,4) NOT NULL DEFAULT 0,
	"BiomassCarbon" numeric(10,4) NOT NULL DEFAULT 0,
	"LandfillTypeID" uuid REFERENCES "LandFillType",
	"MethaneOxidized" numeric(10,4) NOT NULL DEFAULT 0,
	"MethaneBurned" numeric(10,4) NOT NULL DEFAULT 0
);

CREATE VIEW "AvoidedRecycledFigures" AS
SELECT x.*, round(x."MethaneAvoided" * x."GwpMethane", 4) AS "NetAvoidedCarbon"
FROM (SELECT r."AvoidedRecycledID", r."ModelID", r."ProductGroupID", g."Description" AS "Source", g."SortOrder",
		r."AmountUsed", r."LandfillPotential", r."StoredCarbon", r."BiomassCarbon",
		COALESCE(r."LandfillTypeID", '00000000-0000-0000-0000-000000000000') AS "LandfillTypeID",
		COALESCE(l."Description", '') AS "LandfillType", r."MethaneOxidized", r."MethaneBurned", m."GwpMethane",
		r."AmountUsed" * r."LandfillPotential" * CASE WHEN r."BiomassCarbon" > 0 THEN r."BiomassCarbon"
			ELSE g."BiomassCarbonContentOfProduct" END AS "CarbonLandfilled",
		LandfillMethane(r."AmountUsed" * r."LandfillPotential" * CASE WHEN r."BiomassCarbon" > 0 THEN r."BiomassCarbon"
				ELSE g."BiomassCarbonContentOfProduct" END,
			CASE WHEN r."StoredCarbon" > 0 THEN r."StoredCarbon" ELSE g."CarbonPermanentlySequestered" END,
			l."MethaneCorrectionFactor", r."MethaneBurned",
			CASE WHEN r."MethaneOxidized" > 0 THEN r."MethaneOxidized" ELSE g."UncollectedMethaneOxidized" END) AS "MethaneAvoided"
	FROM "AvoidedRecycled" r
		JOIN "Model" m ON m."ModelID" = r."ModelID"
		JOIN "ProductGroup" g ON g."ProductGroupID" = r."ProductGroupID"
		LEFT JOIN "LandFillType" l ON l."LandFillTypeID" = r."LandfillTypeID") x;

-- AvoidedRecycled_S: 0 the sources (a row for each product group of fiber products is made the first time) and a
-- 'Total' row; 1 the summary: each source's carbon landfilled (t C), methane avoided (t CH4) and net avoided
-- emissions, then 'Total'.
CREATE FUNCTION AvoidedRecycled_S("ModelID" uuid) RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
DECLARE
	c0 refcursor := 'recycled';
	c1 refcursor := 'recycledsummary';
BEGIN
	INSERT INTO "AvoidedRecycled" ("ModelID", "ProductGroupID")
	SELECT AvoidedRecycled_S."ModelID", g."ProductGroupID" FROM "ProductGroup" g
	WHERE EXISTS (SELECT 1 FROM "Model" m WHERE m."ModelID" = AvoidedRecycled_S."ModelID")
		AND EXISTS (SELECT 1 FROM "ProductGrade" pg WHERE pg."ProductGroupID" = g."ProductGroupID"
			AND pg."Description" <> 'Biomass Energy Product')
		AND NOT EXISTS (SELECT 1 FROM "AvoidedRecycled" r WHERE r."ModelID" = AvoidedRecycled_S."ModelID"
			AND r."ProductGroupID" = g."ProductGroupID");
	OPEN c0 FOR SELECT x."AvoidedRecycledID", x."ProductGroupID", x."Source", x."AmountUsed", x."LandfillPotential",
			x."StoredCarbon", x."BiomassCarbon", x."LandfillTypeID", x."LandfillType", x."MethaneOxidized",
			x."MethaneBurned", x."NetAvoidedCarbon" FROM (
		SELECT r.*, 0 AS n FROM "AvoidedRecycledFigures" r WHERE r."ModelID" = AvoidedRecycled_S."ModelID"
		UNION ALL
		SELECT NULL, AvoidedRecycled_S."ModelID", NULL, 'Total', NULL, COALESCE(sum(r."AmountUsed"), 0), 0, 0, 0, NULL, '',
			0, 0, NULL, COALESCE(sum(r."CarbonLandfilled"), 0), COALESCE(sum(r."MethaneAvoided"), 0),
			COALESCE(sum(r."NetAvoidedCarbon"), 0), 1
		FROM "AvoidedRecycledFigures" r WHERE r."ModelID" = AvoidedRecycled_S."ModelID") x
		ORDER BY x.n, x."SortOrder";
	RETURN NEXT c0;
	OPEN c1 FOR SELECT x."Source", x."AmountUsed", x."CarbonLandfilled", x."MethaneAvoided", x."NetAvoidedCarbon" FROM (
		SELECT r."Source", r."AmountUsed", round(r."CarbonLandfilled", 4) AS "CarbonLandfilled",
			round(r."MethaneAvoided", 4) AS "MethaneAvoided", r."NetAvoidedCarbon", 0 AS n, r."SortOrder"
		FROM "AvoidedRecycledFigures" r WHERE r."ModelID" = AvoidedRecycled_S."ModelID"
		UNION ALL
		SELECT 'Total', COALESCE(sum(r."AmountUsed"), 0), round(COALESCE(sum(r."CarbonLandfilled"), 0), 4),
			round(COALESCE(sum(r."MethaneAvoided"), 0), 4), COALESCE(sum(r."NetAvoidedCarbon"), 0), 1, 0
		FROM "AvoidedRecycledFigures" r WHERE r."ModelID" = AvoidedRecycled_S."ModelID") x
		ORDER BY x.n, x."SortOrder";
	RETURN NEXT c1;
END $$;

-- A value left off, or sent negative, keeps the stored one.
CREATE FUNCTION AvoidedRecycled_Save("AvoidedRecycledID" uuid, "AmountUsed" numeric DEFAULT NULL,
	"LandfillPotential" numeric DEFAULT NULL, "StoredCarbon" numeric DEFAULT NULL, "BiomassCarbon" numeric DEFAULT NULL,
	"LandfillTypeID" uuid DEFAULT NULL, "MethaneOxidized" numeric DEFAULT NULL, "MethaneBurned" numeric DEFAULT NULL)
	RETURNS void LANGUAGE sql AS $$
	UPDATE "AvoidedRecycled" SET
		"AmountUsed" = CASE WHEN $2 >= 0 THEN $2 ELSE "AmountUsed" END,
		"LandfillPotential" = CASE WHEN $3 >= 0 THEN $3 ELSE "LandfillPotential" END,
		"StoredCarbon" = CASE WHEN $4 >= 0 THEN $4 ELSE "StoredCarbon" END,
		"BiomassCarbon" = CASE WHEN $5 >= 0 THEN $5 ELSE "BiomassCarbon" END,
		"LandfillTypeID" = COALESCE($6, "LandfillTypeID"),
		"MethaneOxidized" = CASE WHEN $7 >= 0 THEN $7 ELSE "MethaneOxidized" END,
		"MethaneBurned" = CASE WHEN $8 >= 0 THEN $8 ELSE "MethaneBurned" END
	WHERE "AvoidedRecycledID" = $1
$$;

-- Avoided emissions of burning products for energy (cradle-to-grave): the biomass energy products and the share
-- of the other products burned at the end of their life. The energy they give replaces a fossil fuel (its CO2,
-- CH4 and N2O per GJ); where landfill assumptions are given, the landfill methane the burned products would have
-- made is avoided too. A fraction stored as zero takes the group's default.
CREATE VIEW "AvoidedCombustionFigures" AS
SELECT y.*, y."FossilFuelAvoided" + y."MethaneAvoided" AS "AvoidedEmissions"
FROM (SELECT x.*,
		round(x."QuantityBurnedEOL" * x."EnergyContent" * COALESCE(f."CO2Factor" + f."CH4Factor" * x."GwpMethane"
			+ f."N2OFactor" * x."GwpNitrous", 0) / 1000, 4) AS "FossilFuelAvoided",
		COALESCE(f."FuelName", '') AS "FuelReplaced",
		CASE WHEN x."ACLandFillTypeID" IS NULL THEN 0 ELSE round(LandfillMethane(x."QuantityBurnedEOL" * x."BiomassCarbon",
			x."ACSequestered", l."MethaneCorrectionFactor", x."ACGenerated", x."ACOxidized") * x."GwpMethane", 4) END AS "MethaneAvoided"
	FROM (SELECT c."CarbonInProductDetailID", c."ModelID", c."CreatedDate", c."Description" AS "ProductDescription",
			round(CASE WHEN c."ProductTypeDescription" = 'Biomass Energy Product' THEN COALESCE(c."GeneralQuantity", 0)
				ELSE COALESCE(c."GeneralQuantity", 0) * COALESCE(c."FractionBurned", 0) END, 4) AS "QuantityBurnedEOL",
			COALESCE(c."EnergyContent", 0) AS "EnergyContent", c."FuelReplacedID", c."ACLandFillTypeID",
			COALESCE(c."GeneralBiomassCarbon", g."BiomassCarbonContentOfProduct", 0) AS "BiomassCarbon",
			CASE WHEN c."ACCarbon" > 0 THEN c."ACCarbon" ELSE g."CarbonPermanentlySequestered" END AS "ACSequestered",
			CASE WHEN c."ACUncollected" > 0 THEN c."ACUncollected" ELSE g."UncollectedMethaneOxidized" END AS "ACOxidized",
			c."ACGenerated", m."GwpMethane", m."GwpNitrous"
		FROM "CarbonInProductCalc" c
			JOIN "Model" m ON m."ModelID" = c."ModelID"
			LEFT JOIN "ProductGroup" g ON g."ProductGroupID" = c."ProductGroupID") x
		LEFT JOIN "FuelLookup" f ON f."FuelLookupID" = x."FuelReplacedID"
		LEFT JOIN "LandFillType" l ON l."LandFillTypeID" = x."ACLandFillTypeID"
	WHERE x."QuantityBurnedEOL" > 0) y;

-- AvoidedCombustion_S: 0 the products burned and a 'Total' row (the screen and the reports); 1 the summary: each
-- product's energy (GJ/yr), fossil fuel and landfill methane avoided, then 'Total'.
CREATE FUNCTION AvoidedCombustion_S("ModelID" uuid) RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
DECLARE
	c0 refcursor := 'combustion';
	c1 refcursor := 'combustionsummary';
BEGIN
	OPEN c0 FOR SELECT x."CarbonInProductDetailID", x."ProductDescription", x."QuantityBurnedEOL", x."EnergyContent",
			x."ReportEnergyContent", x."FuelReplacedID", x."FuelReplaced", x."AvoidedEmissions" FROM (
		SELECT a."CarbonInProductDetailID", a."ProductDescription", a."QuantityBurnedEOL", a."EnergyContent",
			round(a."QuantityBurnedEOL" * a."EnergyContent", 4) AS "ReportEnergyContent",
			COALESCE(a."FuelReplacedID", '00000000-0000-0000-0000-000000000000') AS "FuelReplacedID", a."FuelReplaced",
			a."AvoidedEmissions", 0 AS n, a."CreatedDate"
		FROM "AvoidedCombustionFigures" a WHERE a."ModelID" = AvoidedCombustion_S."ModelID"
		UNION ALL
		SELECT NULL, 'Total', COALESCE(sum(a."QuantityBurnedEOL"), 0), NULL,
			COALESCE(sum(round(a."QuantityBurnedEOL" * a."EnergyContent", 4)), 0), NULL, '', COALESCE(sum(a."AvoidedEmissions"), 0), 1, NULL
		FROM "AvoidedCombustionFigures" a WHERE a."ModelID" = AvoidedCombustion_S."ModelID") x
		ORDER BY x.n, x."CreatedDate";
	RETURN NEXT c0;
	OPEN c1 FOR SELECT x."ProductDescription", x."QuantityBurnedEOL", x."EnergyProduced", x."FuelReplaced",
			x."FossilFuelAvoided", x."MethaneAvoided", x."AvoidedEmissions" FROM (
		SELECT a."ProductDescription", a."QuantityBurnedEOL", round(a."QuantityBurnedEOL" * a."EnergyContent", 4) AS "EnergyProduced",
			a."FuelReplaced", a."FossilFuelAvoided", a."MethaneAvoided", a."AvoidedEmissions", 0 AS n, a."CreatedDate"
		FROM "AvoidedCombustionFigures" a WHERE a."ModelID" = AvoidedCombustion_S."ModelID"
		UNION ALL
		SELECT 'Total', COALESCE(sum(a."QuantityBurnedEOL"), 0), COALESCE(sum(round(a."QuantityBurnedEOL" * a."EnergyContent", 4)), 0),
			'', COALESCE(sum(a."FossilFuelAvoided"), 0), COALESCE(sum(a."MethaneAvoided"), 0),
			COALESCE(sum(a."AvoidedEmissions"), 0), 1, NULL
		FROM "AvoidedCombustionFigures" a WHERE a."ModelID" = AvoidedCombustion_S."ModelID") x
		ORDER BY x.n, x."CreatedDate";
	RETURN NEXT c1;
END $$;

-- The landfill assumptions of a burned product.
CREATE FUNCTION AvoidedCombustion_Save("ProductDetailID" uuid, "LandfillTypeID" uuid DEFAULT NULL,
	"ACCarbon" numeric DEFAULT NULL, "ACUncollected" numeric DEFAULT NULL, "ACGenerated" numeric DEFAULT NULL)
	RETURNS void LANGUAGE sql AS $$
	UPDATE "CarbonInProductDetail" SET
		"ACLandFillTypeID" = NULLIF($2, '00000000-0000-0000-0000-000000000000'),
		"ACCarbon" = COALESCE($3, 0), "ACUncollected" = COALESCE($4, 0), "ACGenerated" = COALESCE($5, 0)
	WHERE "CarbonInProductDetailID" = $1
$$;

-- The energy content and fuel replaced of every product of a product group in the model.
CREATE FUNCTION AvoidedCombustion_I("ModelID" uuid, "ProductGroupID" uuid, "EnergyContent" numeric DEFAULT NULL,
	"FuelLookupID" uuid DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
	UPDATE "CarbonInProductDetail" d SET "EnergyContent" = $3,
		"FuelReplacedID" = NULLIF($4, '00000000-0000-0000-0000-000000000000')
	WHERE d."ModelID" = $1 AND d."ProductTypeID" IN (SELECT g."ProductGradeID" FROM "ProductGrade" g WHERE g."ProductGroupID" = $2)
$$;

CREATE FUNCTION CarbonInProductAvioded_U("ProductID" uuid, "EnergyContent" numeric DEFAULT NULL,
	"FuelReplacedID" uuid DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
	UPDATE "CarbonInProductDetail" SET "EnergyContent" = $2,
		"FuelReplacedID" = NULLIF($3, '00000000-0000-0000-0000-000000000000')
	WHERE "CarbonInProductDetailID" = $1
$$;

-- The fossil fuels a biomass fuel can replace, with their factors (kg/GJ).
CREATE FUNCTION AdvoidedFuelList_S() RETURNS TABLE ("FuelLookupID" uuid, "FuelName" varchar, "CO2Factor" numeric,
	"CH4Factor" numeric, "N2OFactor" numeric) LANGUAGE sql STABLE AS $$
	SELECT f."FuelLookupID", f."FuelName", f."CO2Factor", f."CH4Factor", f."N2OFactor" FROM "FuelLookup" f
	WHERE NOT f."BiomassFuel" ORDER BY f."SortOrder", f."FuelName"
$$;

-- Electricity and steam exported: they replace the energy others would have made. The displaced factor is the
-- country's default for the energy type, unless a factor is typed in.
CREATE TABLE "EnergyExport" (
	"EnergyExportID" uuid PRIMARY KEY DEFAULT gen_random_uuid(),
	"ModelID" uuid NOT NULL REFERENCES "Model" ON DELETE CASCADE,
	"EnergyType" uuid,
	"Amount" numeric(18,4) NOT NULL DEFAULT 0,
	"EmissionFactor" numeric(18,4) NOT NULL DEFAULT 0,
	"CountryID" uuid,
	"CreatedDate" timestamp NOT NULL DEFAULT clock_timestamp()
);

CREATE VIEW "EnergyExportFigures" AS
SELECT x.*, round(x."Amount" * CASE WHEN x."EmissionFactor" > 0 THEN x."EmissionFactor" ELSE x."DefaultEmission" END / 1000, 4)
	AS "AvoidedEmissions"
FROM (SELECT e."EnergyExportID", e."ModelID", e."CreatedDate",
		COALESCE(e."EnergyType", '00000000-0000-0000-0000-000000000000') AS "EnergyType",
		COALESCE(p."Description", '') AS "EnergyTypeDescription", e."Amount", e."EmissionFactor",
		COALESCE(e."CountryID", '00000000-0000-0000-0000-000000000000') AS "CountryID", COALESCE(c."Country", '') AS "Country",
		ElectricityDefaultFactor(e."EnergyType", e."CountryID") AS "DefaultEmission"
	FROM "EnergyExport" e
		LEFT JOIN "Lookup" p ON p."LookupID" = e."EnergyType"
		LEFT JOIN "ElectricityCountry" c ON c."CountryID" = e."CountryID") x;

-- EnergyExport_S: the exports; every row carries the model's total.
CREATE FUNCTION EnergyExport_S("ModelID" uuid) RETURNS TABLE ("EnergyExportID" uuid, "ModelID" uuid, "EnergyType" uuid,
	"EnergyTypeDescription" varchar, "Amount" numeric, "CountryID" uuid, "Country" varchar, "DefaultEmission" numeric,
	"EmissionFactor" numeric, "AvoidedEmissions" numeric, "TotalEmissions" numeric) LANGUAGE sql STABLE AS $$
	SELECT e."EnergyExportID", e."ModelID", e."EnergyType", e."EnergyTypeDescription", e."Amount", e."CountryID", e."Country",
		e."DefaultEmission", e."EmissionFactor", e."AvoidedEmissions", sum(e."AvoidedEmissions") OVER ()
	FROM "EnergyExportFigures" e WHERE e."ModelID" = $1 ORDER BY e."CreatedDate"
$$;

-- Adds an export when no ID is sent, else saves it. The default sent is worked out again from the country.
CREATE FUNCTION EnergyExport_Save("ModelID" uuid, "EnergyType" uuid DEFAULT NULL, "Amount" numeric DEFAULT NULL,
	"EmissionFactor" numeric DEFAULT NULL, "DefaultEmission" numeric DEFAULT NULL, "CountryID" uuid DEFAULT NULL,
	"EnergyExportID" uuid DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
	INSERT INTO "EnergyExport" ("EnergyExportID", "ModelID", "EnergyType", "Amount", "EmissionFactor", "CountryID")
	VALUES (COALESCE($7, gen_random_uuid()), $1, NULLIF($2, '00000000-0000-0000-0000-000000000000'), COALESCE($3, 0),
		COALESCE($4, 0), NULLIF($6, '00000000-0000-0000-0000-000000000000'))
	ON CONFLICT ("EnergyExportID") DO UPDATE SET "EnergyType" = EXCLUDED."EnergyType", "Amount" = EXCLUDED."Amount",
		"EmissionFactor" = EXCLUDED."EmissionFactor", "CountryID" = EXCLUDED."CountryID"
$$;

CREATE FUNCTION EnergyExport_D("EnergyExportID" uuid) RETURNS void LANGUAGE sql AS $$
	DELETE FROM "EnergyExport" WHERE "EnergyExportID" = $1
$$;

-- Other avoided emissions, typed in by the user (tonnes CO2 eq./yr).
CREATE TABLE "AvoidedAdditional" (
	"AvoidedAdditionalID" uuid PRIMARY KEY DEFAULT gen_random_uuid(),
	"ModelID" uuid NOT NULL REFERENCES "Model" ON DELETE CASCADE,
	"Description" varchar(255) NOT NULL DEFAULT '',
	"EmissionTypeID" uuid,
	"AvoidedEmissions" numeric(18,4) NOT NULL DEFAULT 0,
	"Explaination" text NOT NULL DEFAULT '',
	"CreatedDate" timestamp NOT NULL DEFAULT clock_timestamp()
);

CREATE FUNCTION AvoidedAdditional_S("ModelID" uuid) RETURNS TABLE ("AvoidedAdditionalID" uuid, "ModelID" uuid,
	"Description" varchar, "EmissionTypeID" uuid, "EmissionType" varchar, "AvoidedEmissions" numeric, "Explaination" text)
	LANGUAGE sql STABLE AS $$
	SELECT a."AvoidedAdditionalID", a."ModelID", a."Description",
		COALESCE(a."EmissionTypeID", '00000000-0000-0000-0000-000000000000'), COALESCE(t."Description", ''),
		a."AvoidedEmissions", a."Explaination"
	FROM "AvoidedAdditional" a LEFT JOIN "Lookup" t ON t."LookupID" = a."EmissionTypeID"
	WHERE a."ModelID" = $1 ORDER BY a."CreatedDate"
$$;

-- Adds a row when no ID is sent, else saves it.
CREATE FUNCTION AvoidedAdditional_Save("ModelID" uuid, "Description" text DEFAULT NULL, "EmissionTypeID" uuid DEFAULT NULL,
	"AvoidedEmissions" numeric DEFAULT NULL, "Explaination" text DEFAULT NULL, "AvoidedAdditionalID" uuid DEFAULT NULL)
	RETURNS void LANGUAGE sql AS $$
	INSERT INTO "AvoidedAdditional" ("AvoidedAdditionalID", "ModelID", "Description", "EmissionTypeID", "AvoidedEmissions",
		"Explaination")
	VALUES (COALESCE($6, gen_random_uuid()), $1, COALESCE($2, ''), NULLIF($3, '00000000-0000-0000-0000-000000000000'),
		COALESCE($4, 0), COALESCE($5, ''))
	ON CONFLICT ("AvoidedAdditionalID") DO UPDATE SET "Description" = EXCLUDED."Description",
		"EmissionTypeID" = EXCLUDED."EmissionTypeID", "AvoidedEmissions" = EXCLUDED."AvoidedEmissions",
		"Explaination" = EXCLUDED."Explaination"
$$;

CREATE FUNCTION AvoidedAdditional_D("AvoidedAdditionalID" uuid) RETURNS void LANGUAGE sql AS $$
	DELETE FROM "AvoidedAdditional" WHERE "AvoidedAdditionalID" = $1
$$;

-- Seed data.
INSERT INTO "ProductUseFactor" ("ProductGroupID", "CH4Factor", "N2OFactor")
SELECT g."ProductGroupID", 0.48, 0.064 FROM "ProductGroup" g WHERE g."Description" = 'Biomass fuels';
