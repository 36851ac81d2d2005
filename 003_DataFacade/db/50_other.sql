-- Other: upstream (pre-combustion) emissions of the model's fuels, of the fuels whose emissions the user entered
-- directly, and of the products' non-fiber inputs (default factor per grade, or the calculator: the product's
-- chemical list). Functions over the manufacturing tables are plpgsql, so they are checked when called.

-- The chemicals used to make a product (the calculator of its non-fiber inputs). ChemicalLookupID is
-- Guid.Empty until a chemical is chosen.
CREATE TABLE "CarbonInProductChemical" (
	"CarbonInProductChemicalID" uuid PRIMARY KEY DEFAULT gen_random_uuid(),
	"ModelID" uuid NOT NULL REFERENCES "Model" ON DELETE CASCADE,
	"CarbonInProductID" uuid NOT NULL REFERENCES "CarbonInProductDetail" ON DELETE CASCADE DEFERRABLE INITIALLY DEFERRED,
	"ChemicalLookupID" uuid NOT NULL,
	"ChemicalName" varchar(255) NOT NULL DEFAULT '',
	"Units" varchar(100) NOT NULL DEFAULT '',
	"EmissionFactor" numeric(18,6) NOT NULL DEFAULT 0,
	"Quantity" numeric(18,4) NOT NULL DEFAULT 0,
	"CreatedDate" timestamp NOT NULL DEFAULT clock_timestamp()
);

-- Share of directly entered fossil emissions added as their upstream emissions.
INSERT INTO "Lookup" ("TypeCode", "Code", "Description", "Information", "SortOrder") VALUES
	('UPSTREAM', 'USERENTERED', 'Upstream emissions of fuels entered as CO2 eq. (fraction of their emissions)', '0.15', 1);

CREATE FUNCTION CarbonInProductChemical_S("CarbonInProductChemicalID" uuid DEFAULT NULL,
	"CarbonInProductID" uuid DEFAULT NULL) RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
DECLARE
	c refcursor := 'chemicals';
BEGIN
	OPEN c FOR SELECT ch."CarbonInProductChemicalID", ch."CarbonInProductID", ch."ChemicalLookupID", ch."ChemicalName",
			ch."Units", ch."EmissionFactor", ch."Quantity", l."EmissionFactor" AS "DefaultFactor",
			l."EmissionFactorUnits" AS "DefaultUnits"
		FROM "CarbonInProductChemical" ch LEFT JOIN "ChemicalLookup" l ON l."ChemicalLookupID" = ch."ChemicalLookupID"
		WHERE ($1 IS NULL OR ch."CarbonInProductChemicalID" = $1) AND ($2 IS NULL OR ch."CarbonInProductID" = $2)
		ORDER BY ch."CreatedDate";
	RETURN NEXT c;
END $$;

CREATE FUNCTION CarbonInProductChemical_I("CarbonInProductID" uuid, "ChemicalLookupID" uuid, "ChemicalName" text,
	"Units" text, "EmissionFactor" numeric, "Quantity" numeric) RETURNS void LANGUAGE sql AS $$
	INSERT INTO "CarbonInProductChemical" ("ModelID", "CarbonInProductID", "ChemicalLookupID", "ChemicalName",
		"Units", "EmissionFactor", "Quantity")
	SELECT d."ModelID", $1, $2, COALESCE($3, ''), COALESCE($4, ''), COALESCE($5, 0), COALESCE($6, 0)
	FROM "CarbonInProductDetail" d WHERE d."CarbonInProductDetailID" = $1
$$;

CREATE FUNCTION CarbonInProductChemical_U("CarbonInProductChemicalID" uuid, "CarbonInProductID" uuid,
	"ChemicalLookupID" uuid, "ChemicalName" text, "Units" text, "EmissionFactor" numeric, "Quantity" numeric)
	RETURNS void LANGUAGE sql AS $$
	UPDATE "CarbonInProductChemical" SET "CarbonInProductID" = $2, "ChemicalLookupID" = $3,
		"ChemicalName" = COALESCE($4, ''), "Units" = COALESCE($5, ''), "EmissionFactor" = COALESCE($6, 0),
		"Quantity" = COALESCE($7, 0)
	WHERE "CarbonInProductChemicalID" = $1
$$;

CREATE FUNCTION CarbonInProductChemical_D("CarbonInProductChemicalID" uuid) RETURNS void LANGUAGE sql AS $$
	DELETE FROM "CarbonInProductChemical" WHERE "CarbonInProductChemicalID" = $1
$$;

-- The factor chosen on the Other screen: the user's default-value factor, or the calculator.
CREATE FUNCTION CarbonInProductDetail_U_RoundedResults("CarbonInProductDetailID" uuid, "ModelID" uuid,
	"RoundedResults" numeric, "UseCalculator" boolean) RETURNS void LANGUAGE sql AS $$
	UPDATE "CarbonInProductDetail" SET "RoundedResults" = $3, "UseCalculator" = COALESCE($4, false)
	WHERE "CarbonInProductDetailID" = $1 AND "ModelID" = $2
$$;

-- Non-fiber inputs per product: the factor (kg CO2 eq./tonne of product) is the calculator's, the sum of the
-- chemicals' quantity (kg/yr) x factor (kg CO2 eq./kg) per tonne of product, when chosen; else the one the user
-- typed, else the grade's default. Total in tonnes CO2 eq./yr.
CREATE FUNCTION NonFiberInputsToManufacturing("ModelID" uuid) RETURNS TABLE ("CarbonInProductDetailID" uuid,
	"Description" varchar, "Quantity" numeric, "DefaultFactor" numeric, "CalculatorFactor" numeric,
	"RoundedResults" numeric, "UseCalculator" boolean, "FuelCount" int, "Total" numeric) LANGUAGE sql AS $$
	SELECT x."CarbonInProductDetailID", x."Description", x."Quantity", x."DefaultFactor", x."CalculatorFactor",
		x.f, x."UseCalculator", x.n, round(x."Quantity" * x.f / 1000, 4)
	FROM (SELECT d."CarbonInProductDetailID", d."Description", COALESCE(d."GeneralQuantity", 0) AS "Quantity",
			g."NonFiberFactor" AS "DefaultFactor", c.calc AS "CalculatorFactor", d."UseCalculator", c.n,
			CASE WHEN d."UseCalculator" THEN c.calc ELSE COALESCE(d."RoundedResults", g."NonFiberFactor") END AS f,
			d."CreatedDate"
		FROM "CarbonInProductDetail" d
			LEFT JOIN "ProductGrade" g ON g."ProductGradeID" = d."ProductTypeID"
			CROSS JOIN LATERAL (SELECT count(*)::int AS n,
				round(COALESCE(sum(ch."Quantity" * ch."EmissionFactor"), 0) / NULLIF(d."GeneralQuantity", 0), 4) AS calc
				FROM "CarbonInProductChemical" ch WHERE ch."CarbonInProductID" = d."CarbonInProductDetailID") c
		WHERE d."ModelID" = $1) x
	ORDER BY x."CreatedDate"
$$;

-- Upstream emissions of the fossil fuels of the model's GHG calculator, by fuel: GJ/yr x factor (kg CO2 eq./GJ)
-- / 1000 = tonnes CO2 eq./yr. The factor is set per fuel for the whole model.
CREATE FUNCTION EmissionFuelTotal_S("ModelID" uuid) RETURNS TABLE ("FuelLookupID" uuid, "FuelName" varchar,
	"Quantity" numeric, "PrecombustionEmissionFactors" numeric, "Total" numeric) LANGUAGE sql STABLE AS $$
	SELECT f."FuelLookupID", l."FuelName", sum(f."Quantity"), max(f."PrecombustionEmissionFactors"),
		round(sum(f."Quantity" * f."PrecombustionEmissionFactors") / 1000, 4)
	FROM "EmissionFuel" f JOIN "FuelLookup" l ON l."FuelLookupID" = f."FuelLookupID"
	WHERE f."ModelID" = $1 AND NOT l."BiomassFuel"
	GROUP BY f."FuelLookupID", l."FuelName", l."SortOrder"
	ORDER BY l."SortOrder", l."FuelName"
$$;

CREATE FUNCTION EmissionFuel_UpdatePreCombFactor("ModelID" uuid, "FuelLookupID" uuid,
	"PrecombustionEmissionFactors" numeric) RETURNS void LANGUAGE sql AS $$
	UPDATE "EmissionFuel" SET "PrecombustionEmissionFactors" = COALESCE($3, 0)
	WHERE "ModelID" = $1 AND "FuelLookupID" = $2
$$;

-- Upstream emissions of the sources whose fossil CO2 eq. (tonnes/yr) the user typed in (sources without fuels).
CREATE FUNCTION EmissionUserEnteredTotal_S("ModelID" uuid) RETURNS TABLE ("EmissionID" uuid, "SourceName" varchar,
	"CO2eq" numeric, "UpstreamEmissions" numeric) LANGUAGE sql STABLE AS $$
	SELECT e."EmissionID", e."SourceName", e."CO2eq",
		round(e."CO2eq" * COALESCE((SELECT u."Information"::numeric FROM "Lookup" u
			WHERE u."TypeCode" = 'UPSTREAM' AND u."Code" = 'USERENTERED'), 0), 4)
	FROM "Emission" e
	WHERE e."ModelID" = $1 AND e."CO2eq" <> 0
		AND NOT EXISTS (SELECT 1 FROM "EmissionFuel" f WHERE f."EmissionID" = e."EmissionID")
	ORDER BY e."CreatedDate"
$$;

-- The Other totals (tonnes CO2 eq./yr): each product's non-fiber inputs, the fuels, the user-entered fuels and
-- the total.
CREATE FUNCTION OtherTotals_s("ModelID" uuid) RETURNS TABLE ("Description" varchar, "UpTotal" numeric)
	LANGUAGE sql STABLE AS $$
	SELECT x."Description", x."UpTotal" FROM (
		SELECT n."Description", COALESCE(n."Total", 0) AS "UpTotal", row_number() OVER () AS s
		FROM NonFiberInputsToManufacturing($1) n
		UNION ALL
		SELECT 'Fuels', COALESCE((SELECT sum(f."Total") FROM EmissionFuelTotal_S($1) f), 0), 1e9
		UNION ALL
		SELECT 'User-entered fuels', COALESCE((SELECT sum(u."UpstreamEmissions") FROM EmissionUserEnteredTotal_S($1) u), 0), 1e9 + 1
		UNION ALL
		SELECT 'Total', COALESCE((SELECT sum(n."Total") FROM NonFiberInputsToManufacturing($1) n), 0)
			+ COALESCE((SELECT sum(f."Total") FROM EmissionFuelTotal_S($1) f), 0)
			+ COALESCE((SELECT sum(u."UpstreamEmissions") FROM EmissionUserEnteredTotal_S($1) u), 0), 1e9 + 2) x
	ORDER BY x.s
$$;
