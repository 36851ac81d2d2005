-- Summary and uncertainty. The summary screens read the elements' own procedures; the uncertainty rows
-- ("Uncertainty", seeded by Uncertainty_I when a model is made) are read and saved here.

-- Uncertainty_S: the model's rows in the order of the summary elements (the program takes row 0 as land-based
-- carbon … row 9 as avoided emissions). The mid-range estimate and the range are left empty: the program fills
-- them from the summary's totals and the selected multipliers.
CREATE FUNCTION Uncertainty_S("ModelID" uuid) RETURNS TABLE ("UncertaintyID" uuid, "Element" varchar,
	"DefaultMin" numeric, "DefaultMax" numeric, "UserMin" numeric, "UserMax" numeric, "MidRangeEstimate" numeric,
	"EstRangeMin" numeric, "EstRangeMax" numeric) LANGUAGE plpgsql AS $$
#variable_conflict use_column
BEGIN
	RETURN QUERY SELECT u."UncertaintyID", u."Element"::varchar, u."DefaultMin"::numeric, u."DefaultMax"::numeric,
			u."UserMin"::numeric, u."UserMax"::numeric, NULL::numeric, NULL::numeric, NULL::numeric
		FROM "Uncertainty" u
		WHERE u."ModelID" = Uncertainty_S."ModelID"
		ORDER BY u."SortOrder";
END $$;

-- Uncertainty_U: the selected multipliers of one row.
CREATE FUNCTION Uncertainty_U("UncertaintyID" uuid, "UserMin" double precision, "UserMax" double precision)
	RETURNS void LANGUAGE plpgsql AS $$
#variable_conflict use_column
BEGIN
	UPDATE "Uncertainty" SET "UserMin" = Uncertainty_U."UserMin", "UserMax" = Uncertainty_U."UserMax"
		WHERE "UncertaintyID" = Uncertainty_U."UncertaintyID";
END $$;
