Lizenz abgelehnt: dieser Server nimmt keine Lizenz an.
